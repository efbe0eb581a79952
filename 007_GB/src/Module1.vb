''' <summary>
''' Declares string fields private to this module; those without an initializer start as Nothing
''' rather than empty.
''' </summary>
Module Module1

    Dim CODE As String
    Dim CODE02_ST As String
    Dim CODE32_ST As String = ""
    Dim CODE62_ST As String = ""
    Dim CODE92_ST As String = ""
    Dim MSG As String = ""
    Dim NEM1 As String
    Dim NEM2 As String

End Module
