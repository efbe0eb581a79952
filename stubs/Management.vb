' Stand-in for System.Management (WMI), a Windows host service that Mono does not have (its own
' System.Management throws NotImplementedException). Only what 004_PC's Form1 calls: the WMI class
' Win32_OperatingSystem, whose OSLanguage is this machine's own locale (its LCID: 1041 under
' LANG=ja_JP.UTF-8, 1033 under en_US.UTF-8).
Namespace Global.System.Management

    Public Class ManagementClass
        Implements IDisposable

        Private ReadOnly path As String

        Public Sub New(path As String)
            Me.path = path
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            If path <> "Win32_OperatingSystem" Then Throw New NotSupportedException(path)
            Return New ManagementObjectCollection From {New ManagementObject()}
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
        Implements IDisposable

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementObject
        Implements IDisposable

        Default Public ReadOnly Property Item(propertyName As String) As Object
            Get
                If propertyName <> "OSLanguage" Then Throw New NotSupportedException(propertyName)
                Return CUInt(Globalization.CultureInfo.InstalledUICulture.LCID)
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
