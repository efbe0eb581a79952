Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナーで生成されたコード "

#End Region 'Windows フォーム デザイナーで生成されたコード


End Class
