<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form5))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox_1A = New System.Windows.Forms.TextBox()
        Me.TextBox_1B = New System.Windows.Forms.TextBox()
        Me.TextBox_2A = New System.Windows.Forms.TextBox()
        Me.TextBox_2B = New System.Windows.Forms.TextBox()
        Me.RadioButton_ヘッダあり = New System.Windows.Forms.RadioButton()
        Me.RadioButton_ヘッダなし = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "1A :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "1B :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "2A :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "2B :"
        '
        'TextBox_1A
        '
        Me.TextBox_1A.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_1A.Location = New System.Drawing.Point(46, 49)
        Me.TextBox_1A.Name = "TextBox_1A"
        Me.TextBox_1A.Size = New System.Drawing.Size(100, 19)
        Me.TextBox_1A.TabIndex = 1
        '
        'TextBox_1B
        '
        Me.TextBox_1B.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_1B.Location = New System.Drawing.Point(46, 74)
        Me.TextBox_1B.Name = "TextBox_1B"
        Me.TextBox_1B.Size = New System.Drawing.Size(100, 19)
        Me.TextBox_1B.TabIndex = 1
        '
        'TextBox_2A
        '
        Me.TextBox_2A.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_2A.Location = New System.Drawing.Point(46, 99)
        Me.TextBox_2A.Name = "TextBox_2A"
        Me.TextBox_2A.Size = New System.Drawing.Size(100, 19)
        Me.TextBox_2A.TabIndex = 1
        '
        'TextBox_2B
        '
        Me.TextBox_2B.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_2B.Location = New System.Drawing.Point(46, 124)
        Me.TextBox_2B.Name = "TextBox_2B"
        Me.TextBox_2B.Size = New System.Drawing.Size(100, 19)
        Me.TextBox_2B.TabIndex = 1
        '
        'RadioButton_ヘッダあり
        '
        Me.RadioButton_ヘッダあり.AutoSize = True
        Me.RadioButton_ヘッダあり.Location = New System.Drawing.Point(13, 12)
        Me.RadioButton_ヘッダあり.Name = "RadioButton_ヘッダあり"
        Me.RadioButton_ヘッダあり.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton_ヘッダあり.TabIndex = 2
        Me.RadioButton_ヘッダあり.TabStop = True
        Me.RadioButton_ヘッダあり.Text = "ヘッダあり"
        Me.RadioButton_ヘッダあり.UseVisualStyleBackColor = True
        '
        'RadioButton_ヘッダなし
        '
        Me.RadioButton_ヘッダなし.AutoSize = True
        Me.RadioButton_ヘッダなし.Location = New System.Drawing.Point(86, 12)
        Me.RadioButton_ヘッダなし.Name = "RadioButton_ヘッダなし"
        Me.RadioButton_ヘッダなし.Size = New System.Drawing.Size(68, 16)
        Me.RadioButton_ヘッダなし.TabIndex = 2
        Me.RadioButton_ヘッダなし.TabStop = True
        Me.RadioButton_ヘッダなし.Text = "ヘッダなし"
        Me.RadioButton_ヘッダなし.UseVisualStyleBackColor = True
        '
        'Form5
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(278, 164)
        Me.Controls.Add(Me.RadioButton_ヘッダなし)
        Me.Controls.Add(Me.RadioButton_ヘッダあり)
        Me.Controls.Add(Me.TextBox_2B)
        Me.Controls.Add(Me.TextBox_2A)
        Me.Controls.Add(Me.TextBox_1B)
        Me.Controls.Add(Me.TextBox_1A)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form5"
        Me.Text = "FDS CRC確認"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox_1A As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_1B As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_2A As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_2B As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_ヘッダあり As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_ヘッダなし As System.Windows.Forms.RadioButton
End Class
