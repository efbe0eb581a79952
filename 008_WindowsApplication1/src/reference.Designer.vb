<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 参考資料
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(参考資料))
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.RTxtBox_MSX_PSG = New System.Windows.Forms.RichTextBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.LV_00_FF = New System.Windows.Forms.ListView
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.LV_CB = New System.Windows.Forms.ListView
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.LV_DD = New System.Windows.Forms.ListView
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.LV_ED = New System.Windows.Forms.ListView
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.LV_FD = New System.Windows.Forms.ListView
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ListView_MSX_BIOS = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Label3 = New System.Windows.Forms.Label
        Me.ListView_IO = New System.Windows.Forms.ListView
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button_検索 = New System.Windows.Forms.Button
        Me.TextBox_タイトル入力 = New System.Windows.Forms.TextBox
        Me.LV_タイトルマッパー = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.TabPage6.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.Transparent
        Me.TabPage6.Controls.Add(Me.RTxtBox_MSX_PSG)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(426, 386)
        Me.TabPage6.TabIndex = 3
        Me.TabPage6.Text = "MSX PSG"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'RTxtBox_MSX_PSG
        '
        Me.RTxtBox_MSX_PSG.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTxtBox_MSX_PSG.BackColor = System.Drawing.SystemColors.Window
        Me.RTxtBox_MSX_PSG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RTxtBox_MSX_PSG.Location = New System.Drawing.Point(0, 0)
        Me.RTxtBox_MSX_PSG.Name = "RTxtBox_MSX_PSG"
        Me.RTxtBox_MSX_PSG.ReadOnly = True
        Me.RTxtBox_MSX_PSG.Size = New System.Drawing.Size(426, 386)
        Me.RTxtBox_MSX_PSG.TabIndex = 0
        Me.RTxtBox_MSX_PSG.Text = ""
        Me.RTxtBox_MSX_PSG.WordWrap = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.TabControl2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(426, 386)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "MSX Z80オペコード"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(355, 33)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "[A F B C D E H L I R SP IX IY]：レジスタ　M：メモリー　xx/yy：ランド　zz：符号付" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "S：サインフラグ　Z：ゼロフラグ　H：ハーフキャリーフラグ　P：パリティーフラグ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "V：オーバーフローフラグ　N：サブトラクトフラグ　Cy：キ" & _
            "ャリーフラグ"
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage8)
        Me.TabControl2.Controls.Add(Me.TabPage9)
        Me.TabControl2.Controls.Add(Me.TabPage10)
        Me.TabControl2.Location = New System.Drawing.Point(0, 39)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(426, 347)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Transparent
        Me.TabPage3.Controls.Add(Me.LV_00_FF)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(418, 321)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "00-FF"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'LV_00_FF
        '
        Me.LV_00_FF.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV_00_FF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LV_00_FF.FullRowSelect = True
        Me.LV_00_FF.GridLines = True
        Me.LV_00_FF.HideSelection = False
        Me.LV_00_FF.Location = New System.Drawing.Point(0, 0)
        Me.LV_00_FF.Name = "LV_00_FF"
        Me.LV_00_FF.Size = New System.Drawing.Size(418, 321)
        Me.LV_00_FF.TabIndex = 0
        Me.LV_00_FF.UseCompatibleStateImageBehavior = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Transparent
        Me.TabPage4.Controls.Add(Me.LV_CB)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(418, 321)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "CB"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'LV_CB
        '
        Me.LV_CB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV_CB.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LV_CB.FullRowSelect = True
        Me.LV_CB.GridLines = True
        Me.LV_CB.HideSelection = False
        Me.LV_CB.Location = New System.Drawing.Point(0, 0)
        Me.LV_CB.Name = "LV_CB"
        Me.LV_CB.Size = New System.Drawing.Size(418, 321)
        Me.LV_CB.TabIndex = 0
        Me.LV_CB.UseCompatibleStateImageBehavior = False
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.Transparent
        Me.TabPage8.Controls.Add(Me.LV_DD)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(418, 321)
        Me.TabPage8.TabIndex = 2
        Me.TabPage8.Text = "DD"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'LV_DD
        '
        Me.LV_DD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV_DD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LV_DD.FullRowSelect = True
        Me.LV_DD.GridLines = True
        Me.LV_DD.HideSelection = False
        Me.LV_DD.Location = New System.Drawing.Point(0, 0)
        Me.LV_DD.Name = "LV_DD"
        Me.LV_DD.Size = New System.Drawing.Size(418, 321)
        Me.LV_DD.TabIndex = 0
        Me.LV_DD.UseCompatibleStateImageBehavior = False
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.Color.Transparent
        Me.TabPage9.Controls.Add(Me.LV_ED)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(418, 321)
        Me.TabPage9.TabIndex = 3
        Me.TabPage9.Text = "ED"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'LV_ED
        '
        Me.LV_ED.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV_ED.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LV_ED.FullRowSelect = True
        Me.LV_ED.GridLines = True
        Me.LV_ED.HideSelection = False
        Me.LV_ED.Location = New System.Drawing.Point(0, 0)
        Me.LV_ED.Name = "LV_ED"
        Me.LV_ED.Size = New System.Drawing.Size(418, 321)
        Me.LV_ED.TabIndex = 0
        Me.LV_ED.UseCompatibleStateImageBehavior = False
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.Color.Transparent
        Me.TabPage10.Controls.Add(Me.LV_FD)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(418, 321)
        Me.TabPage10.TabIndex = 4
        Me.TabPage10.Text = "FD"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'LV_FD
        '
        Me.LV_FD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV_FD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LV_FD.FullRowSelect = True
        Me.LV_FD.GridLines = True
        Me.LV_FD.HideSelection = False
        Me.LV_FD.Location = New System.Drawing.Point(0, 0)
        Me.LV_FD.Name = "LV_FD"
        Me.LV_FD.Size = New System.Drawing.Size(418, 321)
        Me.LV_FD.TabIndex = 0
        Me.LV_FD.UseCompatibleStateImageBehavior = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(434, 412)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ListView_MSX_BIOS)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(426, 386)
        Me.TabPage2.TabIndex = 5
        Me.TabPage2.Text = "MSX BIOS"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ListView_MSX_BIOS
        '
        Me.ListView_MSX_BIOS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_MSX_BIOS.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.ListView_MSX_BIOS.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_MSX_BIOS.FullRowSelect = True
        Me.ListView_MSX_BIOS.GridLines = True
        Me.ListView_MSX_BIOS.HideSelection = False
        Me.ListView_MSX_BIOS.Location = New System.Drawing.Point(0, 0)
        Me.ListView_MSX_BIOS.Name = "ListView_MSX_BIOS"
        Me.ListView_MSX_BIOS.Size = New System.Drawing.Size(426, 386)
        Me.ListView_MSX_BIOS.TabIndex = 0
        Me.ListView_MSX_BIOS.UseCompatibleStateImageBehavior = False
        Me.ListView_MSX_BIOS.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "機種"
        Me.ColumnHeader6.Width = 40
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "命令文"
        Me.ColumnHeader7.Width = 50
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "コール"
        Me.ColumnHeader8.Width = 50
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "機能"
        Me.ColumnHeader9.Width = 400
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label3)
        Me.TabPage7.Controls.Add(Me.ListView_IO)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(426, 386)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "MSX I/O PORT"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(323, 12)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "ラベル：逆アセンブラ表示のOther(備考欄)に使用する名称"
        '
        'ListView_IO
        '
        Me.ListView_IO.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_IO.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12})
        Me.ListView_IO.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_IO.FullRowSelect = True
        Me.ListView_IO.GridLines = True
        Me.ListView_IO.HideSelection = False
        Me.ListView_IO.Location = New System.Drawing.Point(0, 25)
        Me.ListView_IO.Name = "ListView_IO"
        Me.ListView_IO.Size = New System.Drawing.Size(426, 361)
        Me.ListView_IO.TabIndex = 0
        Me.ListView_IO.UseCompatibleStateImageBehavior = False
        Me.ListView_IO.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "PORT"
        Me.ColumnHeader10.Width = 45
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "ラベル"
        Me.ColumnHeader11.Width = 75
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "機能"
        Me.ColumnHeader12.Width = 300
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.Transparent
        Me.TabPage5.Controls.Add(Me.Label2)
        Me.TabPage5.Controls.Add(Me.Button_検索)
        Me.TabPage5.Controls.Add(Me.TextBox_タイトル入力)
        Me.TabPage5.Controls.Add(Me.LV_タイトルマッパー)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(426, 386)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "MSX マッパー"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "タイトル"
        '
        'Button_検索
        '
        Me.Button_検索.Location = New System.Drawing.Point(216, 2)
        Me.Button_検索.Name = "Button_検索"
        Me.Button_検索.Size = New System.Drawing.Size(46, 23)
        Me.Button_検索.TabIndex = 2
        Me.Button_検索.Text = "検索"
        Me.Button_検索.UseVisualStyleBackColor = True
        '
        'TextBox_タイトル入力
        '
        Me.TextBox_タイトル入力.Location = New System.Drawing.Point(65, 5)
        Me.TextBox_タイトル入力.Name = "TextBox_タイトル入力"
        Me.TextBox_タイトル入力.Size = New System.Drawing.Size(145, 19)
        Me.TextBox_タイトル入力.TabIndex = 1
        '
        'LV_タイトルマッパー
        '
        Me.LV_タイトルマッパー.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV_タイトルマッパー.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.LV_タイトルマッパー.FullRowSelect = True
        Me.LV_タイトルマッパー.GridLines = True
        Me.LV_タイトルマッパー.HideSelection = False
        Me.LV_タイトルマッパー.Location = New System.Drawing.Point(0, 25)
        Me.LV_タイトルマッパー.MultiSelect = False
        Me.LV_タイトルマッパー.Name = "LV_タイトルマッパー"
        Me.LV_タイトルマッパー.Size = New System.Drawing.Size(426, 361)
        Me.LV_タイトルマッパー.TabIndex = 0
        Me.LV_タイトルマッパー.UseCompatibleStateImageBehavior = False
        Me.LV_タイトルマッパー.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "機種"
        Me.ColumnHeader1.Width = 40
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "タイトル"
        Me.ColumnHeader2.Width = 200
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "メーカー"
        Me.ColumnHeader3.Width = 80
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "マッパー"
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "サイズ"
        '
        '参考資料
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(434, 412)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(200, 200)
        Me.Name = "参考資料"
        Me.Text = "参考資料"
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents RTxtBox_MSX_PSG As System.Windows.Forms.RichTextBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents LV_00_FF As System.Windows.Forms.ListView
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents LV_CB As System.Windows.Forms.ListView
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents LV_DD As System.Windows.Forms.ListView
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents LV_ED As System.Windows.Forms.ListView
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents LV_FD As System.Windows.Forms.ListView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents LV_タイトルマッパー As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button_検索 As System.Windows.Forms.Button
    Friend WithEvents TextBox_タイトル入力 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ListView_MSX_BIOS As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents ListView_IO As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
