''' <summary>
''' One item of a combo entry: the text shown in the list and the value written to the file.
''' </summary>
Public Class clsDDValues
    Public display_value As String = ""
    Public recorded_value As String = ""
End Class
