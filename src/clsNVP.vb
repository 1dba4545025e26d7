''' <summary>
''' A name and value pair from a setup file that the settings table does not know.
''' </summary>
Public Class clsNVP
    Public name As String = ""
    Public value As String = ""
End Class
