''' <summary>
''' The help window of the HES曲順編集 tab: what its edit box accepts and what [編集] writes.
''' </summary>
Public Class 曲順編集方法
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Dim 説明 As New TextBox With {.Multiline = True, .ReadOnly = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Vertical}
        説明.Text = String.Join(vbCrLf, {
            "1. 「PCエンジン音楽」で作成したHESファイル（.hes、または先頭がHESMの.pce）をウィンドウにドロップします。",
            "   現在のトラックとS-Noが一覧に表示され、使用できるS-Noの範囲が「1 - 最大曲No」で表示されます。",
            "2. 編集ボックスに、トラック1から順に1行に1つずつS-Noを入力します。",
            "   [→]で現在の曲順を編集ボックスにコピーできます。[編集ボックス クリア]で消去します。",
            "   入力できるのは数字だけです。空の行は最後の行だけ使えます。トラックは255まで指定できます。",
            "3. [編集]をクリックすると、入力した曲順で「元のファイル名 (S-No編集)」の名前で保存します。",
            "   範囲外のS-No、空の行、数字以外があると、そのトラックを知らせて中止します。"})
        Controls.Add(説明)
        ClientSize = New Size(560, 200)
        Text = "曲順編集方法"
    End Sub

End Class
