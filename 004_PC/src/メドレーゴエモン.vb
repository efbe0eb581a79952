''' <summary>
''' Stand-in: the medley window the source names exists nowhere, and the only handler that opens it
''' has no menu item left. It is here so that the handler compiles.
''' </summary>
Public Class メドレーゴエモン
    Inherits System.Windows.Forms.Form
End Class
