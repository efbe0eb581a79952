<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ファイル
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ファイル))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RB_file_R = New System.Windows.Forms.RadioButton()
        Me.Button_close = New System.Windows.Forms.Button()
        Me.RB_mem_R = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(29, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(302, 24)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "最初に一度だけファイルを読込みます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "読込み後、ファイル編集してもその編集内容が反映されませ" & _
    "ん。"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(326, 108)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "逆アセンブルするたびにファイルを読込みます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ファイル" & _
    "を編集した場合、その内容が反映されます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "※ファイルサイズ変更／" & _
    "ファイル名変更／ファイル移動／ファイル削除" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　した場合、読込むことができません。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & _
    "" & Global.Microsoft.VisualBasic.ChrW(10) & "※ヘッダを変更しても、最初に読み込んだ時の情報が表示されます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "※その" & _
    "他機能は、逆アセ後から有効になります。"
        '
        'RB_file_R
        '
        Me.RB_file_R.AutoSize = True
        Me.RB_file_R.Location = New System.Drawing.Point(12, 70)
        Me.RB_file_R.Name = "RB_file_R"
        Me.RB_file_R.Size = New System.Drawing.Size(109, 16)
        Me.RB_file_R.TabIndex = 5
        Me.RB_file_R.Text = "ファイルから読込む"
        Me.RB_file_R.UseVisualStyleBackColor = True
        '
        'Button_close
        '
        Me.Button_close.Location = New System.Drawing.Point(230, 210)
        Me.Button_close.Name = "Button_close"
        Me.Button_close.Size = New System.Drawing.Size(125, 23)
        Me.Button_close.TabIndex = 7
        Me.Button_close.Text = "閉じる"
        Me.Button_close.UseVisualStyleBackColor = True
        '
        'RB_mem_R
        '
        Me.RB_mem_R.AutoSize = True
        Me.RB_mem_R.Checked = True
        Me.RB_mem_R.Location = New System.Drawing.Point(12, 12)
        Me.RB_mem_R.Name = "RB_mem_R"
        Me.RB_mem_R.Size = New System.Drawing.Size(99, 16)
        Me.RB_mem_R.TabIndex = 6
        Me.RB_mem_R.TabStop = True
        Me.RB_mem_R.Text = "メモリから読込む"
        Me.RB_mem_R.UseVisualStyleBackColor = True
        '
        'ファイル
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(370, 243)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RB_file_R)
        Me.Controls.Add(Me.Button_close)
        Me.Controls.Add(Me.RB_mem_R)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ファイル"
        Me.Text = "ファイル"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RB_file_R As System.Windows.Forms.RadioButton
    Friend WithEvents Button_close As System.Windows.Forms.Button
    Friend WithEvents RB_mem_R As System.Windows.Forms.RadioButton
End Class
