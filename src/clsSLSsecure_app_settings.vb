Imports System.IO
Imports System.Xml
Imports System.Security.Cryptography
Imports System.Text
Public Class clsSLSsecure_app_settings
    ''' <summary>
    ''' Key text for the DES cipher. Only its first 8 characters are used, and those must encode to
    ''' exactly 8 UTF-8 bytes, because DES takes a 64-bit key. A shorter key, or one whose first 8
    ''' characters include multi-byte characters, makes Encrypt and Decrypt return an exception
    ''' message instead of a result.
    ''' </summary>
    Protected key As String = "squirrel"  'MUST BE 8 CHRS
''' <summary>
''' Initialization vector for both directions. It must be 8 bytes, the DES block size. Encrypt and
''' Decrypt must use the same bytes, or stored settings cannot be read back.
''' </summary>
Protected IV() As Byte = {&H1, &H2, &H3, &H4, &H5, &H6, &H7, &H8} 'MUST BE 8 CHRS
''' <summary>
''' Public fields below hold the current settings. load overwrites a field only when the stored XML
''' has an element with the matching id, so a missing element leaves the field at its value here or
''' from an earlier load.
''' </summary>
Public networkName As String = ""
Public securitytype As String = ""
Public networkkey As String = ""

''' <summary>
''' Default is True, so a fresh instance with no stored settings reports the default channel list as
''' on.
''' </summary>
Public channelListDefault As Boolean = True
''' <summary>
''' Channel flags ch1 to ch12 are stored as lowercase "true"/"false" text and read back
''' case-insensitively.
''' </summary>
Public ch1 As Boolean = False
Public ch2 As Boolean = False
Public ch3 As Boolean = False
Public ch4 As Boolean = False
Public ch5 As Boolean = False
Public ch6 As Boolean = False
Public ch7 As Boolean = False
Public ch8 As Boolean = False
Public ch9 As Boolean = False
Public ch10 As Boolean = False
Public ch11 As Boolean = False
Public ch12 As Boolean = False

''' <summary>
''' Kept to "dynamic" or "fixed": load maps any text other than "dynamic" (in any case) to "fixed",
''' and save writes the IP, mask, gateway and DNS fields only when this equals "fixed" exactly.
''' </summary>
Public addresstype As String = "dynamic"
Public ipA1 As String = ""
Public ipA2 As String = ""
Public ipA3 As String = ""
Public ipA4 As String = ""

''' <summary>
''' Written as decimal text by save and parsed back with Val in load.
''' </summary>
Public update_interval As Integer = 1
Public ip_mask1 As String = ""
Public ip_mask2 As String = ""
Public ip_mask3 As String = ""
Public ip_mask4 As String = ""
Public ip_gateway1 As String = ""
Public ip_gateway2 As String = ""
Public ip_gateway3 As String = ""
Public ip_gateway4 As String = ""
Public ip_dns_1_1 As String = ""
Public ip_dns_1_2 As String = ""
Public ip_dns_1_3 As String = ""
Public ip_dns_1_4 As String = ""
Public ip_dns_2_1 As String = ""
Public ip_dns_2_2 As String = ""
Public ip_dns_2_3 As String = ""
Public ip_dns_2_4 As String = ""
Public network_type As String = ""



''' <summary>
''' Decrypted XML from the last successful read of stored settings. save does not refresh it.
''' </summary>
Private ptAppSettings As String = ""
Public ReadOnly Property ptXML
Get
  Return ptAppSettings
End Get
End Property


''' <summary>
''' Fills the fields from stored application settings as soon as the object is built. If nothing is
''' stored, every field keeps its declared default.
''' </summary>
Public Sub New()
load("")
End Sub


''' <summary>
''' Only the empty-fname path reads anything here: it decrypts My.Settings.appsettings_enc into
''' ptAppSettings and then parses it.
''' </summary>
Public Sub load(Optional fname As String = "")
Dim node As XmlNode
Dim newStr As String = ""
Dim nodelist As XmlNodeList
Dim doc As New XmlDocument
If Not fname = "" Then
Else
  'get from application settings
  newStr = My.Settings.appsettings_enc
  ' An empty stored value ends the load early, so the fields keep their current values and
  ' ptAppSettings is not changed.
  If Not newStr = "" Then ptAppSettings = decryptString(newStr) Else Exit Sub
End If

' Unparseable text, including an exception message returned by decryptString, shows a message box
' and leaves doc empty. The loop below then finds no elements and changes nothing.
Try
  doc.LoadXml(ptAppSettings)
Catch ex As Exception
  MsgBox(ex.Message)
End Try
Dim nodename As String

' Each setting is an appsetting element whose id attribute names the field. Ids not matched below
' are ignored.
nodelist = doc.GetElementsByTagName("appsetting")
For Each node In nodelist
  nodename = node.Attributes.GetNamedItem("id").Value
  If nodename = "channelListDefault" Then
      ' Unlike the channel flags, this compare is case-sensitive: "True" sets False. save always
      ' writes lowercase, so a round trip is preserved.
      If node.InnerText = "true" Then
          Me.channelListDefault = True
      Else
          Me.channelListDefault = False
      End If
  ElseIf nodename = "networkname" Then
      networkName = node.InnerText
  ElseIf nodename = "securitytype" Then
      securitytype = node.InnerText
  ElseIf nodename = "networkkey" Then
      networkkey = node.InnerText
  ElseIf nodename = "ch1" Then
      If node.InnerText.ToLower = "true" Then ch1 = True Else ch1 = False
  ElseIf nodename = "ch2" Then
      If node.InnerText.ToLower = "true" Then ch2 = True Else ch2 = False
  ElseIf nodename = "ch3" Then
      If node.InnerText.ToLower = "true" Then ch3 = True Else ch3 = False
  ElseIf nodename = "ch4" Then
      If node.InnerText.ToLower = "true" Then ch4 = True Else ch4 = False
  ElseIf nodename = "ch5" Then
      If node.InnerText.ToLower = "true" Then ch5 = True Else ch5 = False
  ElseIf nodename = "ch6" Then
      If node.InnerText.ToLower = "true" Then ch6 = True Else ch6 = False
  ElseIf nodename = "ch7" Then
      If node.InnerText.ToLower = "true" Then ch7 = True Else ch7 = False
  ElseIf nodename = "ch8" Then
      If node.InnerText.ToLower = "true" Then ch8 = True Else ch8 = False
  ElseIf nodename = "ch9" Then
      If node.InnerText.ToLower = "true" Then ch9 = True Else ch9 = False
  ElseIf nodename = "ch10" Then
      If node.InnerText.ToLower = "true" Then ch10 = True Else ch10 = False
  ElseIf nodename = "ch11" Then
      If node.InnerText.ToLower = "true" Then ch11 = True Else ch11 = False
  ElseIf nodename = "ch12" Then
      If node.InnerText.ToLower = "true" Then ch12 = True Else ch12 = False
  ElseIf nodename = "addresstype" Then
      ' Example: "Dynamic" becomes "dynamic", while "static" or "" becomes "fixed".
      If node.InnerText.ToLower = "dynamic" Then addresstype = "dynamic" Else addresstype = "fixed"
  ElseIf nodename = "ipa1" Then
      ipA1 = node.InnerText
  ElseIf nodename = "ipa2" Then
      ipA2 = node.InnerText
  ElseIf nodename = "ipa3" Then
      ipA3 = node.InnerText
  ElseIf nodename = "ipa4" Then
      ipA4 = node.InnerText
  ElseIf nodename = "update_interval" Then
      ' Val reads the leading number and ignores the rest, and CInt rounds to an integer. For
      ' example, "15s" gives 15, "2.6" gives 3, and "abc" gives 0.
      update_interval = CInt(Val(node.InnerText))
  ElseIf nodename = "ip_mask1" Then
      ip_mask1 = node.InnerText
  ElseIf nodename = "ip_mask2" Then
      ip_mask2 = node.InnerText
  ElseIf nodename = "ip_mask3" Then
      ip_mask3 = node.InnerText
  ElseIf nodename = "ip_mask4" Then
      ip_mask4 = node.InnerText
  ElseIf nodename = "ip_gateway1" Then
      ip_gateway1 = node.InnerText
  ElseIf nodename = "ip_gateway2" Then
      ip_gateway2 = node.InnerText
  ElseIf nodename = "ip_gateway3" Then
      ip_gateway3 = node.InnerText
  ElseIf nodename = "ip_gateway4" Then
      ip_gateway4 = node.InnerText
  ElseIf nodename = "ip_dns_1_1" Then
      ip_dns_1_1 = node.InnerText
  ElseIf nodename = "ip_dns_1_2" Then
      ip_dns_1_2 = node.InnerText
  ElseIf nodename = "ip_dns_1_3" Then
      ip_dns_1_3 = node.InnerText
  ElseIf nodename = "ip_dns_1_4" Then
      ip_dns_1_4 = node.InnerText
  ElseIf nodename = "ip_dns_2_1" Then
      ip_dns_2_1 = node.InnerText
  ElseIf nodename = "ip_dns_2_2" Then
      ip_dns_2_2 = node.InnerText
  ElseIf nodename = "ip_dns_2_3" Then
      ip_dns_2_3 = node.InnerText
  ElseIf nodename = "ip_dns_2_4" Then
      ip_dns_2_4 = node.InnerText
  ElseIf nodename = "network_type" Then
      network_type = node.InnerText
  End If
Next

End Sub

''' <summary>
''' Builds the whole settings document in memory, encrypts it, and persists it through My.Settings.
''' load reads this format back by id, so element order does not matter to it.
''' </summary>
Public Sub save()
Dim xmlStream As New MemoryStream()
Dim reader As StreamReader
' Encoding.UTF8 makes the writer emit a byte-order mark and a utf-8 declaration. The StreamReader
' below recognises the mark and leaves it out of the string.
Dim writer As New XmlTextWriter(xmlStream, Encoding.UTF8)

writer.Formatting = Formatting.Indented
writer.Indentation = 4
writer.WriteStartDocument()
writer.WriteComment("Application Settings")
' Root element. Every setting is a child appsetting element with an id attribute and the value as
' text.
writer.WriteStartElement("appsettings")

writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "networkname")
writer.WriteValue(Me.networkName)
writer.WriteEndElement()

'securitytype
writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "securitytype")
writer.WriteValue(Me.securitytype)
writer.WriteEndElement()

'securitytype
writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "securitytype")
writer.WriteValue(Me.securitytype)
writer.WriteEndElement()

'networkkey
writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "networkkey")
writer.WriteValue(Me.networkkey)
writer.WriteEndElement()

writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "channelListDefault")
If Me.channelListDefault = True Then
  writer.WriteValue("true")
Else
  writer.WriteValue("false")
End If
writer.WriteEndElement()

writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "ch1")
If Me.ch1 = True Then
  writer.WriteValue("true")
Else
  writer.WriteValue("false")
End If
writer.WriteEndElement()

writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "ch2")
If Me.ch2 = True Then
  writer.WriteValue("true")
Else
  writer.WriteValue("false")
End If
writer.WriteEndElement()

writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "ch3")
If Me.ch3 = True Then
  writer.WriteValue("true")
Else
  writer.WriteValue("false")
End If
writer.WriteEndElement()

writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "ch4")
If Me.ch4 = True Then
  writer.WriteValue("true")
Else
  writer.WriteValue("false")
End If
writer.WriteEndElement()

writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "ch5")
If Me.ch5 = True Then
  writer.WriteValue("true")
Else
  writer.WriteValue("false")
End If
writer.WriteEndElement()

writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "ch6")
If Me.ch6 = True Then
  writer.WriteValue("true")
Else
  writer.WriteValue("false")
End If
writer.WriteEndElement()

writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "ch7")
If Me.ch7 = True Then
  writer.WriteValue("true")
Else
  writer.WriteValue("false")
End If
writer.WriteEndElement()

writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "ch8")
If Me.ch8 = True Then
  writer.WriteValue("true")
Else
  writer.WriteValue("false")
End If
writer.WriteEndElement()

writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "ch9")
If Me.ch9 = True Then
  writer.WriteValue("true")
Else
  writer.WriteValue("false")
End If
writer.WriteEndElement()

writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "ch10")
If Me.ch10 = True Then
  writer.WriteValue("true")
Else
  writer.WriteValue("false")
End If
writer.WriteEndElement()

writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "ch11")
If Me.ch11 = True Then
  writer.WriteValue("true")
Else
  writer.WriteValue("false")
End If
writer.WriteEndElement()

writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "update_interval")
writer.WriteValue(update_interval.ToString)
writer.WriteEndElement()

writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "ch12")
If Me.ch12 = True Then
  writer.WriteValue("true")
Else
  writer.WriteValue("false")
End If
writer.WriteEndElement()


'address type
writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "addresstype")
If Me.addresstype = "dynamic" Then
  writer.WriteValue("dynamic")
Else
  writer.WriteValue("fixed")
End If
writer.WriteEndElement()

'network type
writer.WriteStartElement("appsetting")
writer.WriteAttributeString("id", "network_type")
writer.WriteValue(network_type)
writer.WriteEndElement()

' The address fields are written only for a fixed address. With "dynamic" they are left out, so a
' later load keeps whatever those fields already hold in memory.
If Me.addresstype = "fixed" Then

  'IP addresses

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ipa1")
  writer.WriteValue(Me.ipA1)
  writer.WriteEndElement()

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ipa2")
  writer.WriteValue(Me.ipA2)
  writer.WriteEndElement()

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ipa3")
  writer.WriteValue(Me.ipA3)
  writer.WriteEndElement()

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ipa4")
  writer.WriteValue(Me.ipA4)
  writer.WriteEndElement()

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ip_mask1")
  writer.WriteValue(Me.ip_mask1)
  writer.WriteEndElement()

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ip_mask2")
  writer.WriteValue(Me.ip_mask2)
  writer.WriteEndElement()

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ip_mask3")
  writer.WriteValue(Me.ip_mask3)
  writer.WriteEndElement()

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ip_mask4")
  writer.WriteValue(Me.ip_mask4)
  writer.WriteEndElement()

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ip_gateway1")
  writer.WriteValue(Me.ip_gateway1)
  writer.WriteEndElement()

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ip_gateway2")
  writer.WriteValue(Me.ip_gateway2)
  writer.WriteEndElement()

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ip_gateway3")
  writer.WriteValue(Me.ip_gateway3)
  writer.WriteEndElement()

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ip_gateway4")
  writer.WriteValue(Me.ip_gateway4)
  writer.WriteEndElement()

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ip_dns_1_1")
  writer.WriteValue(Me.ip_dns_1_1)
  writer.WriteEndElement()

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ip_dns_1_2")
  writer.WriteValue(Me.ip_dns_1_2)
  writer.WriteEndElement()

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ip_dns_1_3")
  writer.WriteValue(Me.ip_dns_1_3)
  writer.WriteEndElement()

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ip_dns_1_4")
  writer.WriteValue(Me.ip_dns_1_4)
  writer.WriteEndElement()

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ip_dns_2_1")
  writer.WriteValue(Me.ip_dns_2_1)
  writer.WriteEndElement()

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ip_dns_2_2")
  writer.WriteValue(Me.ip_dns_2_2)
  writer.WriteEndElement()

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ip_dns_2_3")
  writer.WriteValue(Me.ip_dns_2_3)
  writer.WriteEndElement()

  writer.WriteStartElement("appsetting")
  writer.WriteAttributeString("id", "ip_dns_2_4")
  writer.WriteValue(Me.ip_dns_2_4)
  writer.WriteEndElement()

End If


' Closes the appsettings root before ending the document, so the XML is well formed for LoadXml.
writer.WriteEndElement()
writer.WriteEndDocument()

' Flush pushes buffered output into xmlStream. Without it, ReadToEnd could see only part of the
' document.
writer.Flush()
reader = New StreamReader(xmlStream)
' The writer left the position at the end of the stream. Rewinding before ReadToEnd is what lets
' the reader see the text.
xmlStream.Seek(0, SeekOrigin.Begin)
Dim strDocXml As String = reader.ReadToEnd()
' Closing the writer also closes xmlStream, so this has to come after the text has been read out.
writer.Close()
' If encryption fails, encryptString returns the exception message, and that text is what gets
' stored. A later load would then fail to parse it.
My.Settings.appsettings_enc = encryptString(strDocXml)
My.Settings.Save()

End Sub

''' <summary>
''' Public wrapper that applies the class key. Output is Base64 text for storage in a string
''' setting.
''' </summary>
Public Function encryptString(ByVal strtext As String) As String
Return Encrypt(strtext, key)
End Function

''' <summary>
''' Reverses encryptString with the same key and IV. On any failure it returns the exception message
''' rather than throwing.
''' </summary>
Public Function decryptString(ByVal strtext As String) As String
Return Decrypt(strtext, key)
End Function

' encrypt
Private Function Encrypt(ByVal strText As String, ByVal strEncrKey As String) As String
' DES with the default CBC mode and PKCS7 padding. For example, 20 bytes of UTF-8 text pad to 24
' bytes of ciphertext, which becomes 32 Base64 characters.
Dim btKey() As Byte = {}
Try
  btKey = System.Text.Encoding.UTF8.GetBytes(Left(strEncrKey, 8))
  Dim des As New DESCryptoServiceProvider()
  Dim byteText() As Byte = System.Text.Encoding.UTF8.GetBytes(strText)
  Dim ms As New System.IO.MemoryStream()
  ' The encryptor writes into ms through the CryptoStream. The key bytes and IV must both be 8
  ' bytes long, or this line throws.
  Dim cs As New CryptoStream(ms, des.CreateEncryptor(btKey, IV), CryptoStreamMode.Write)
  cs.Write(byteText, 0, byteText.Length)
  ' FlushFinalBlock writes the padded last block. Reading ms before this call would drop up to 8
  ' bytes.
  cs.FlushFinalBlock()
  Return Convert.ToBase64String(ms.ToArray())
Catch ex As Exception
  ' Failures come back as the exception text, so a caller cannot tell them from ciphertext by
  ' type.
  Return ex.Message
End Try
End Function

' decrypt
Private Function Decrypt(ByVal strText As String, ByVal sDecrKey As String) As String
' Mirror of Encrypt: Base64 text goes in, and UTF-8 text comes out.
Dim btKey() As Byte = {}
Dim cipherBytes() As Byte
Try
  btKey = System.Text.Encoding.UTF8.GetBytes(Left(sDecrKey, 8))
  Dim des As New DESCryptoServiceProvider()
  ' Text that is not valid Base64 throws here, and the catch turns that into the message text.
  cipherBytes = Convert.FromBase64String(strText)
  Dim ms As New MemoryStream()
  Dim cs As New CryptoStream(ms, des.CreateDecryptor(btKey, IV), CryptoStreamMode.Write)
  cs.Write(cipherBytes, 0, cipherBytes.Length)
  ' With a wrong key or IV, or damaged input, the padding check usually fails here and the message
  ' text is returned.
  cs.FlushFinalBlock()
  Return System.Text.Encoding.UTF8.GetString(ms.ToArray())
Catch ex As Exception

  Return ex.Message
End Try
End Function

End Class
