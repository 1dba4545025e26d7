''' <summary>
''' Holds a device's defined settings plus extra name/value pairs, loads their values from a text
''' setup file, and pushes them onto a Windows Form's controls. loadfromsetupfile fills
''' setting_value on matching settings and appends unmatched lines to manualsettings. setupsettings
''' then stores the form and writes each setting into controls found by name through a recursive
''' search of the form's control tree. findControlByName uses the form stored by setupsettings, so
''' setupsettings must run before any lookup. clearsettings blanks setting values but leaves
''' manualsettings as they are.
''' </summary>
Public Class clsDiscovererDeviceSettingsCollection
    Private frm As Form
    Public settings As New List(Of clsDiscovererDeviceSetting)
    Public manualsettings As New List(Of clsNVP)
    ''' <summary>
    ''' With a name, returns the validateitem result for the first setting whose setting_name
    ''' matches exactly (case-sensitive); with no name or no match, returns "OK".
    ''' </summary>
    Public Function validate(Optional ByVal itemname As String = "") As String
        If itemname <> "" Then
            For Each setting In settings
                If setting.setting_name = itemname Then
                    Return validateitem(setting)
                End If
            Next
        Else
            For Each setting In settings

            Next
        End If
        Return "OK"
    End Function
    Private Function validateitem(ByVal initem As clsDiscovererDeviceSetting) As String
        Return "OK"
    End Function
    Public Sub clearsettings()
        ' Only setting_value is reset, so a later setupsettings shows defaults for combo, string
        ' and number settings, unchecks yesno and chklist boxes, and leaves ip address boxes
        ' untouched.
        For Each s In settings
            s.setting_value = ""
        Next
    End Sub

    'Sub that sets up the settings form from current settings and text/ctrls in corresponding form
    Public Sub setupsettings(ByVal infrm As Form)
        frm = infrm
        Dim ctrl As Control
        Dim g As DataGridView
        Dim inset_value As String
        For Each setting In settings
            Select Case setting.setting_type
                'case 1 - setting is flags (different values separated by commas)
                Case "chklist"

                    ' Each checkbox control is named setting_form_name followed by the checkbox
                    ' name; e.g. value "a,c" checks the boxes for a and c and clears b. Matching
                    ' is exact and case-sensitive, and an empty value leaves every box unchecked.
                    Dim valstocheck() As String = Split(setting.setting_value, ",")
                    For Each ckb In setting.chkboxes
                        ctrl = findControlByName(setting.setting_form_name & ckb.name)
                        If Not IsNothing(ctrl) Then
                            Dim y As CheckBox = ctrl
                            y.Checked = False
                            For Each tch In valstocheck
                                If tch = ckb.name Then
                                    y.Checked = True
                                    Exit For
                                End If
                            Next
                        Else
                            'something wrong ctrl not found
                        End If
                    Next
                Case "ipaddr"
                    If setting.setting_value <> "" Then
                        Dim vals() As String = Split(setting.setting_value, ".")
                        If vals.Count = 4 Then
                            For i As Integer = 1 To 4
                                ctrl = findControlByName(setting.setting_form_name & i.ToString)
                                Dim tb As TextBox = ctrl
                                tb.MaxLength = 3
                                tb.Text = vals(i - 1)
                            Next
                        End If
                    End If
                Case Else
                    ' For other types the control is named setting_form_name itself; yesno and
                    ' combo are matched case-insensitively, while string and number must match
                    ' exactly.
                    ctrl = findControlByName(setting.setting_form_name)
                    If Not IsNothing(ctrl) Then
                        If setting.setting_type.ToLower = "yesno" Then
                            Dim ck As CheckBox = ctrl
                            ' Only "y" or "Y" checks the box; any other value, including empty,
                            ' unchecks it.
                            If setting.setting_value.ToLower = "y" Then
                                ck.Checked = True
                            Else
                                ck.Checked = False
                            End If
                        End If
                        If setting.setting_type.ToLower = "combo" Then
                            Dim c As ComboBox = ctrl
                            c.Items.Clear()
                            For Each d In setting.setting_dd_values
                                c.Items.Add(d.display_value)
                            Next

                            ' An empty stored value falls back to the default. The recorded value
                            ' is then mapped to its display text and the combo item with that text
                            ' is selected; e.g. recorded "1" shown as "On" selects "On". With no
                            ' matching recorded value the text is compared as it is.
                            If setting.setting_value = "" Then
                                inset_value = setting.setting_default_value
                            Else
                                inset_value = setting.setting_value

                            End If
                            If inset_value <> "" Then
                                For Each se In setting.setting_dd_values
                                    If se.recorded_value = inset_value Then
                                        inset_value = se.display_value
                                        Exit For
                                    End If
                                Next
                                For i As Integer = 0 To c.Items.Count - 1
                                    If c.Items(i) = inset_value Then
                                        c.SelectedIndex = i
                                        Exit For
                                    End If
                                Next
                            End If
                        End If
                        If setting.setting_type = "string" Or setting.setting_type = "number" Then
                            If setting.setting_value = "" Then
                                inset_value = setting.setting_default_value
                            Else
                                inset_value = setting.setting_value
                            End If

                            Dim t As TextBox = ctrl
                            t.Text = inset_value
                            ' A maxlen of zero or less keeps the TextBox's existing limit.
                            If setting.setting_maxlen > 0 Then
                                t.MaxLength = setting.setting_maxlen
                            End If
                        End If
                    Else
                        'something wrong ctrl not found
                    End If
            End Select
        Next
        ' Name/value pairs that matched no setting are listed in a grid named dgvCustomSettings,
        ' replacing its rows; a form without that grid skips this.
        g = findControlByName("dgvCustomSettings")
        If Not IsNothing(g) Then

            g.Rows.Clear()
            For Each nvp In manualsettings
                g.Rows.Add({nvp.name, nvp.value})
            Next
        End If
    End Sub
    Public Function loadfromsetupfile(ByVal fname As String) As String
        If IO.File.Exists(fname) Then
            Dim rtr As New IO.StreamReader(fname)
            ' The first line must start with "//" or the file is rejected; an empty file passes
            ' and loads nothing.
            If rtr.Peek <> -1 Then
                Dim inline As String
                inline = rtr.ReadLine
                If Not inline.StartsWith("//") Then
                    rtr.Close()
                    Return "Error Invalid file"
                End If
            End If
            Dim hassetting As Boolean
            Dim srch As Integer
            Dim inline1 As String
            Do While rtr.Peek <> -1
                inline1 = rtr.ReadLine
                ' Later comment lines are skipped, and lines without "=" are ignored.
                If inline1.StartsWith("//") Then Continue Do
                srch = InStr(inline1, "=")
                If srch <> 0 Then
                    Dim sname As String
                    Dim sval As String
                    ' Splits at the first "=", so values may contain more "="; e.g. "port = 80"
                    ' gives "port" and "80". LTrim and RTrim remove spaces only, not tabs.
                    sname = LTrim(RTrim(Mid(inline1, 1, srch - 1)))
                    sval = LTrim(RTrim(Mid(inline1, srch + 1)))
                    hassetting = False

                    ' Every setting with a matching name is updated since the loop does not stop
                    ' at a match; a repeated key later in the file overwrites the earlier value,
                    ' while each unmatched line adds a new manualsettings entry, so repeats
                    ' accumulate across lines and loads.
                    For i As Integer = 0 To settings.Count - 1
                        Dim S As clsDiscovererDeviceSetting = settings(i)
                        If S.setting_name = sname Then
                            ' For quoted settings one leading and one trailing double quote are
                            ' removed, so "abc" in quotes becomes abc.
                            If S.quoted Then
                                If sval.StartsWith("""") Then sval = Mid(sval, 2)
                                If sval.EndsWith("""") Then sval = Mid(sval, 1, sval.Length - 1)
                            End If
                            S.setting_value = sval
                            If S.setting_type = "checkboxlist" Then
                                S.setting_value = sval
                            End If
                            hassetting = True
                        End If
                    Next
                    If Not hassetting Then
                        Dim s As New clsNVP
                        s.name = sname
                        s.value = sval
                        manualsettings.Add(s)
                    End If
                End If

            Loop
            rtr.Close()
        Else
            ' Callers receive "ok", "Error Invalid file" or "error : File not found".
            Return "error : File not found"
        End If
        Return "ok"
    End Function
    ''' <summary>
    ''' Depth-first search: each control is checked before its children, so the first match in
    ''' collection order wins at any depth; Nothing is returned when no control has the name.
    ''' </summary>
    Private Function getctrlbyname(ByVal inname As String, ByVal inctls As Control.ControlCollection)
        Dim rctl As Control = Nothing
        For Each rctl In inctls
            Debug.Print(rctl.Name)
            If rctl.Name = inname Then
                Return rctl
            End If
            If Not IsNothing(rctl.Controls) Then
                Dim tctl As Control = getctrlbyname(inname, rctl.Controls)
                If Not IsNothing(tctl) Then
                    Return tctl
                End If
            End If
        Next

        Return Nothing
    End Function
    Private Function findControlByName(ByVal inname As String) As Control
        Return getctrlbyname(inname, frm.Controls)
    End Function
End Class
