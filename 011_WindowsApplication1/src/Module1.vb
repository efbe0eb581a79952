Module Module1
    ''' <summary>
    ''' Module-level private fields persist for the program's lifetime; these four start as Nothing.
    ''' </summary>
    Private NEM1 As String
    Private NEM2 As String
    Private CODE As String
    Private CODE02_ST As String
    ''' <summary>
    ''' From here on, each field starts as an empty string instead.
    ''' </summary>
    Private MSG As String = ""
    Private CODE32_ST As String = ""
    Private CODE62_ST As String = ""
    Private CODE92_ST As String = ""
    Private IXIY As String = ""

End Module
