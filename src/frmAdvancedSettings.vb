' Declares the controls and disposal logic of a settings form. Each control field is Friend
' WithEvents, so other code in the same assembly can read them and attach handlers with Handles
' clauses. Most input controls (text boxes, check boxes, combo boxes) are paired with a describing
' label. The form also holds a two-column grid, a File menu with Open and Save items, a save
' dialog and a set of lblErr labels. Dispose releases the component container only during explicit
' disposal and then passes control to the base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAdvancedSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Form is disposed even if disposing the container
        ' throws.
        Try
            ' disposing is False when the call comes from finalization, where other managed
            ' objects must not be touched, so the container is released only on an explicit
            ' Dispose. The Nothing check guards against a container that was never created.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container disposes each component registered in it.
                components.Dispose()
            End If
        Finally
            ' The base Form releases its window handle and the controls it hosts, so this must run
            ' whatever happened above.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each field is Nothing until an instance is assigned. Because they are WithEvents, assigning
    ''' a new instance moves any Handles-based handlers to that instance.
    ''' </summary>
    Friend WithEvents tbETX As System.Windows.Forms.TextBox
    Friend WithEvents lblETX As System.Windows.Forms.Label
    Friend WithEvents tbSTX As System.Windows.Forms.TextBox
    Friend WithEvents lblSTX As System.Windows.Forms.Label
    Friend WithEvents chkNewline As System.Windows.Forms.CheckBox
    Friend WithEvents lblNewline As System.Windows.Forms.Label
    Friend WithEvents chkLogETX As System.Windows.Forms.CheckBox
    Friend WithEvents lblLogETX As System.Windows.Forms.Label
    Friend WithEvents chkLogSTX As System.Windows.Forms.CheckBox
    Friend WithEvents lblLogSTX As System.Windows.Forms.Label
    Friend WithEvents chkTimestamp As System.Windows.Forms.CheckBox
    Friend WithEvents lblTimestamp As System.Windows.Forms.Label
    Friend WithEvents tbAveTime As System.Windows.Forms.TextBox
    Friend WithEvents lblAveTime As System.Windows.Forms.Label
    ''' <summary>
    ''' Combo boxes expose their choices through Items and SelectedItem or SelectedIndex. A
    ''' SelectedIndex of -1 means no entry is chosen.
    ''' </summary>
    Friend WithEvents cmbWSUnits As System.Windows.Forms.ComboBox
    Friend WithEvents lblWSUnits As System.Windows.Forms.Label
    Friend WithEvents chkLograw As System.Windows.Forms.CheckBox
    Friend WithEvents lblLograw As System.Windows.Forms.Label
    Friend WithEvents chkLatest As System.Windows.Forms.CheckBox
    Friend WithEvents lblLatest As System.Windows.Forms.Label
    Friend WithEvents tbDIROffset As System.Windows.Forms.TextBox
    Friend WithEvents lblDIROffset As System.Windows.Forms.Label
    Friend WithEvents tbHPAOffset As System.Windows.Forms.TextBox
    Friend WithEvents lblHPAOffset As System.Windows.Forms.Label
    Friend WithEvents tbTBSF As System.Windows.Forms.TextBox
    Friend WithEvents lblTBSF As System.Windows.Forms.Label
    Friend WithEvents lblSensor As System.Windows.Forms.Label
    Friend WithEvents cmbSensor As System.Windows.Forms.ComboBox
    Friend WithEvents tbFTPUser As System.Windows.Forms.TextBox
    Friend WithEvents lblFTPUser As System.Windows.Forms.Label
    Friend WithEvents tbWSADDR As System.Windows.Forms.TextBox
    Friend WithEvents lblWSADDR As System.Windows.Forms.Label
    ''' <summary>
    ''' As with the other text boxes, its content is a plain String in Text, whatever characters it
    ''' displays.
    ''' </summary>
    Friend WithEvents tbWSPWD As System.Windows.Forms.TextBox
    Friend WithEvents lblWSPWD As System.Windows.Forms.Label
    Friend WithEvents tbSNTPUpdate As System.Windows.Forms.TextBox
    Friend WithEvents lblSNTPUpdate As System.Windows.Forms.Label
    Friend WithEvents lblSNTPEnabled As System.Windows.Forms.Label
    Friend WithEvents chkSNTPEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents tbSNTPTimezone As System.Windows.Forms.TextBox
    Friend WithEvents lblSNTPTimezone As System.Windows.Forms.Label
    Friend WithEvents tbSNTPServer As System.Windows.Forms.TextBox
    Friend WithEvents lblSNTPServer As System.Windows.Forms.Label
    Friend WithEvents tbFTPDir As System.Windows.Forms.TextBox
    Friend WithEvents lblFTPDir As System.Windows.Forms.Label
    Friend WithEvents lblFTPAddress As System.Windows.Forms.Label
    Friend WithEvents tbFTPPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblFTPPassword As System.Windows.Forms.Label
    ''' <summary>
    ''' The grid's rows are read through the colName and colValue columns declared next.
    ''' </summary>
    Friend WithEvents dgvCustomSettings As System.Windows.Forms.DataGridView
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tbFTPAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents tbFTPAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents tbFTPAddress4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' OpenToolStripMenuItem and SaveToolStripMenuItem hang under FileToolStripMenuItem and raise
    ''' Click events through WithEvents.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbFTPAddress1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The lblErr labels have names built from the lblErr prefix followed by another control's
    ''' name, for example lblErrtbNetworkName.
    ''' </summary>
    Friend WithEvents lblErrtbDeviceName As System.Windows.Forms.Label
    Friend WithEvents lblWSSERVICEURL As System.Windows.Forms.Label
    Friend WithEvents tbWSSERVICEURL As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms a file name, which is then
    ''' available in FileName.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblErrtbip_dns2_ As System.Windows.Forms.Label
    Friend WithEvents lblErrtbip_dns1_ As System.Windows.Forms.Label
    Friend WithEvents lblErrtbip_gateway As System.Windows.Forms.Label
    Friend WithEvents lblErrtbip_mask As System.Windows.Forms.Label
    Friend WithEvents lblErrtbIPAddr As System.Windows.Forms.Label
    Friend WithEvents lblErrcmbSecurity As System.Windows.Forms.Label
    Friend WithEvents lblErrtbNetworkName As System.Windows.Forms.Label
    Friend WithEvents lblErrtbNetworkKey As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents tbLOCATION As System.Windows.Forms.TextBox

End Class
