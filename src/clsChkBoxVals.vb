''' <summary>
''' One box of a check box list entry: the suffix of its control name and the value it writes.
''' </summary>
Public Class clsChkBoxVals
    Public name As String = ""
End Class
