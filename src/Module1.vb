''' <summary>
''' Holds the click counters and the folder path shared by both forms.
''' </summary>
Module Module1
    Public wahl As Byte
    Public wahl1 As Byte
    Public wahl2 As Byte
    Public wahl3 As Byte
    Public curdir As String
End Module
