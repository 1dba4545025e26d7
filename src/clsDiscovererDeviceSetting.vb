''' <summary>
''' One entry of the settings table: the key written to the setup file, the control that shows
''' it, and how the value is read and written.
''' </summary>
Public Class clsDiscovererDeviceSetting
    Public setting_name As String = ""
    Public setting_form_name As String = ""
    Public setting_type As String = ""
    Public setting_value As String = ""
    Public setting_default_value As String = ""
    Public setting_display_name As String = ""
    Public setting_maxlen As Integer = 0
    Public setting_required As Boolean = False
    Public quoted As Boolean = False
    Public setting_min_val As Double = 0
    Public setting_max_val As Double = 0
    Public setting_dd_values As New List(Of clsDDValues)
    Public chkboxes As New List(Of clsChkBoxVals)
End Class
