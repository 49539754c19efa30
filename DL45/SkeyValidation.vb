Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Activates the product with a serial key, either online or through an exchange of XML files. Link
''' labels and back buttons switch between a main page and three activation pages of a tab control.
''' The online path checks the key's format and connectivity, then posts the customer and hardware
''' IDs to a server through DoOnlineValidation and PHP. The offline path first writes a request XML
''' with the plain key and hardware IDs, then reads a response XML, decrypts its fields with
''' DecryptRJ256 and compares them with this machine's IDs. Both paths store the key with
''' SaveSetting and restart the application on success.
''' </summary>
Public Class SkeyValidation
    ''' <summary>
    ''' Set from the name and email boxes by Button1_Click just before the form closes; public so
    ''' they can be read from outside the form.
    ''' </summary>
    Public CName As String
    Public CEmail As String
    Dim ColVar As Integer = 125
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The negative offsets push the tab control partly outside the form, so moving between pages
    ''' relies on the link labels and back buttons.
    ''' </summary>
    Private Sub SkeyValidation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TabControl1.Top = -23
        TabControl1.Left = -5
        TabControl1.TabPages("ActivationMainPage").Show()

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IsDBNull(CustNameTbox.Text) Then
            MsgBox("Please Enter your name.")
            CustNameTbox.Focus()
        Else
            If IsDBNull(CustEmailTbox.Text) Then
                MsgBox("Please Enter your Email.")
                CustEmailTbox.Focus()
            Else
                CName = CustNameTbox.Text
                CEmail = CustEmailTbox.Text
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each link label hides the main page and shows one activation page: online, offline request,
    ''' or entering an activation code.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        TabControl1.TabPages("ActivationMainPage").Hide()
        TabControl1.TabPages("OnlineActivationPage").Show()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        TabControl1.TabPages("ActivationMainPage").Hide()
        TabControl1.TabPages("OfflineActivationPage").Show()
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        TabControl1.TabPages("ActivationMainPage").Hide()
        TabControl1.TabPages("EnterActivationCodePage").Show()
    End Sub

    ''' <summary>
    ''' Setting DialogResult to None cancels any result the button assigned, so a modally shown form
    ''' stays open after going back.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TabControl1.TabPages("OnlineActivationpage").Hide()
        TabControl1.TabPages("ActivationMainPage").Show()
        Me.DialogResult = Windows.Forms.DialogResult.None

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl1.TabPages("OfflineActivationpage").Hide()
        TabControl1.TabPages("ActivationMainPage").Show()

    End Sub

    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        TabControl1.TabPages("OfflineActivationpage").Hide()
        TabControl1.TabPages("ActivationMainPage").Show()


    End Sub

    ''' <summary>
    ''' Closes without storing anything, leaving the product unregistered.
    ''' </summary>
    Private Sub CNCLButt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CNCLButt.Click
        Me.Close()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        TabControl1.TabPages("EnterActivationCodePage").Hide()
        TabControl1.TabPages("ActivationMainPage").Show()
        Me.DialogResult = Windows.Forms.DialogResult.None

    End Sub

    ''' <summary>
    ''' Online activation, with checks in a fixed order: name, email, non-empty key, length 23, at
    ''' least one hyphen, exactly three hyphens, network, server reachable. A key shaped like
    ''' AAAAA-BBBBB-CCCCC-DDDDD has 5*4+3 = 23 characters and 3 hyphens, so it passes the format
    ''' checks. Each failure sets DialogResult to None so the form stays open.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Trimming first means pasted surrounding spaces don't break the length check, and every
        ' later check and the posted key use the trimmed text.
        If SkeyTBox.Text IsNot Nothing Then
            SkeyTBox.Text = Trim(SkeyTBox.Text)
        End If
        ' In VB an empty string compares equal to Nothing, so an empty box fails here.
        If CustNameTbox.Text = Nothing Then
            MsgBox("Please Enter Name")
            CustNameTbox.Focus()
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        If CustEmailTbox.Text = Nothing Then
            MsgBox("Please Enter Email")
            CustEmailTbox.Focus()
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        If SkeyTBox.Text = Nothing Then
            MsgBox("Please enter the Serial Key you have received in Order Confirmation page." & vbCrLf & vbCrLf & _
                   "Serial Key can also be found in the Order Confirmation email", MsgBoxStyle.Exclamation)
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        If Len(Trim(SkeyTBox.Text)) <> 23 Then
            MsgBox("Invalid Key")
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        ' A key without any hyphen gets its own hint before the generic hyphen-count check below.
        If InStr(SkeyTBox.Text, "-") = 0 Then
            MsgBox("Please copy and paste the Serial Key as it is with hyphens")
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        If CountChars(SkeyTBox.Text, "-") <> 3 Then
            MsgBox("Invalid Key")
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        ' The adapter check is cheap and runs first; the ping to the server host runs only when
        ' some network is available.
        If My.Computer.Network.IsAvailable = False Then
            MsgBox("Unable to connect to Internet. Please check your internet connection")
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If

        If HaveInternetConnection() = False Then
            MsgBox("Not able to connect to Online Server. Please check your Internet Connection or try after sometime")
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Only the exact reply text "Activate Key" counts as success; any other server text,
            ' including "ERROR" from PHP, is shown to the user and nothing is stored.
            Dim sts As String = DoOnlineValidation()
            If sts = "Activate Key" Then
                Me.Cursor = Cursors.Default
                ' SaveSetting writes to the per-user Visual Basic program settings in the
                ' registry, under the given application, section and key names.
                SaveSetting("LanroVex", "DL", "SKey", SkeyTBox.Text)
            Else
                Me.Cursor = Cursors.Default
                MsgBox("Not able to Register Product:" + vbCrLf + sts)
                Exit Sub
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default

            MsgBox("Unable to register key." + ex.Message + vbCrLf + vbCrLf + "Please try registering the product by starting Data Loader with Administrative Privileges. Otherwise please contact Data Loader Support", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default

        MsgBox("Data Loader Successfully Registered." & vbCrLf + vbCrLf + "Please restart Data Loader")
        ' The restart runs only after a successful store, because every failure path above exits
        ' first.
        Application.Restart()
        Me.Close()

    End Sub
    ''' <summary>
    ''' Sends data as a UTF-8, form-urlencoded body using the given method and returns the whole
    ''' response body as text. On any exception it shows a message and returns "ERROR", which never
    ''' equals "Activate Key", so callers treat it as a failure.
    ''' </summary>
    Function PHP(ByVal url As String, ByVal method As String, ByVal data As String) As String
        Try
            Dim myReq As System.Net.WebRequest = System.Net.WebRequest.Create(url)
            myReq.Method = method

            Dim myData As String = data
            Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(myData)

            myReq.ContentType = "application/x-www-form-urlencoded"
            ' The length is the byte count, not the character count: a name with "é" adds 2 bytes
            ' for that one character in UTF-8.
            myReq.ContentLength = byteArray.Length

            ' The body must be written and its stream closed before GetResponse sends the request.
            Dim dataStream As IO.Stream = myReq.GetRequestStream()
            dataStream.Write(byteArray, 0, byteArray.Length)
            dataStream.Close()

            Dim myResp As System.Net.WebResponse = myReq.GetResponse()
            dataStream = myResp.GetResponseStream()
            Dim reader As New System.IO.StreamReader(dataStream)
            Dim responseFromServer As String = reader.ReadToEnd()
            reader.Close()
            dataStream.Close()
            myResp.Close()

            Return (responseFromServer)

        Catch ex As Exception
            ' ErrorToString with no argument gives the description of the current error; one known
            ' URI message is replaced with a hint about a missing scheme.
            Dim ErrorString As String = ErrorToString()

            If ErrorString = "Invalid URI: The format of the URI could not be determined." Then
                MsgBox("ERROR! Must have HTTP:// before the URL.")
            Else
                MsgBox(ErrorString)
            End If
            Return "ERROR"
        End Try

    End Function

    ''' <summary>
    ''' Builds the form body from the online page's boxes and the four MachineID values, posts it to
    ''' the validation script, and returns the server's reply unchanged.
    ''' </summary>
    Public Function DoOnlineValidation() As String
        Dim MI As MachineID = New MachineID()
        Dim CpuID As String = MI.GetCPUID
        Dim MACID As String = MI.GetMacID
        Dim BIOSID As String = MI.GetBiosID
        Dim DiskID As String = MI.GetDiskID
        Dim MSkey As String = SkeyTBox.Text

        Dim UsrName As String = "API_USER_PLACEHOLDER"
        Dim UsrPwd As String = "API_PASSWORD_PLACEHOLDER"

        ' Name, email and key are percent-escaped so characters such as & or = can't split a
        ' field; "A&B" becomes "A%26B". The hardware IDs and the UsrName and UsrPwd values are
        ' appended as they are.
        Dim data As String = "custname=" + Uri.EscapeDataString(CustNameTbox.Text) + "&"
        data = data + "custemail=" + Uri.EscapeDataString(CustEmailTbox.Text) + "&"
        data = data + "cpuid=" + CpuID + "&"
        data = data + "macid=" + MACID + "&"
        data = data + "biosid=" + BIOSID + "&"
        data = data + "diskid=" + DiskID + "&"
        data = data + "UsrName=" + UsrName + "&"
        data = data + "UsrPwd=" + UsrPwd + "&"
        data = data + "skey=" + Uri.EscapeDataString(MSkey)

        Dim Achkd As String = PHP("http://www.vendor.example/key_validation.php", "POST", data)

        If Achkd = "Activate Key" Then
            Return "Activate Key"
        End If
        Return Achkd
    End Function

    ''' <summary>
    ''' Counts how often SeekChr occurs in Str by comparing each 1-based one-character slice, so a
    ''' SeekChr longer than one character never matches. "AAAAA-BBBBB-CCCCC-DDDDD" with "-" gives 3.
    ''' A Nothing or empty Str returns 0.
    ''' </summary>
    Function CountChars(ByVal Str As String, ByVal SeekChr As String) As Integer

        Dim LenStr As Integer
        Dim i As Integer
        Dim Count As Integer
        ' Check for Nul string.

        Count = 0

        If String.IsNullOrEmpty(Str) Or Len(Str) = 0 Then
            Return 0
        End If

        ' Check each character in string for match with character in question.
        LenStr = Len(Str)
        For i = 1 To LenStr
            If Mid(Str, i, 1) = SeekChr Then
                Count = Count + 1
            End If

        Next i

        ' Function returns the count of character.
        Return Count
    End Function

    Private Sub OfflineActivationPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OfflineActivationPage.Click

    End Sub

    Private Sub OfflineActivationPage_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles OfflineActivationPage.Enter

    End Sub

    ''' <summary>
    ''' Builds an offline activation request. It runs the same name, email and key checks as online
    ''' activation, without the network checks, then writes the entered values and this machine's
    ''' IDs to an XML file the user chooses. Any runtime error, including a failed file write, jumps
    ''' to lb1.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        On Error GoTo lb1
        If SKeyTBox1.Text IsNot Nothing Then
            SKeyTBox1.Text = Trim(SKeyTBox1.Text)
        End If

        If CNameTbox.Text = Nothing Then
            MsgBox("Please Enter Name")
            CNameTbox.Focus()
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        If CEmailTbox.Text = Nothing Then
            MsgBox("Please Enter Email")
            CEmailTbox.Focus()
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        If SKeyTBox1.Text = Nothing Then
            MsgBox("Please enter the Serial Key you have received in Order Confirmation page." & vbCrLf & vbCrLf & _
                   "Serial Key can also be found in the Order Confirmation email", MsgBoxStyle.Exclamation)
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        If Len(Trim(SKeyTBox1.Text)) <> 23 Then
            MsgBox("Invalid Key")
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        If InStr(SKeyTBox1.Text, "-") = 0 Then
            MsgBox("Please copy and paste the Serial Key as it is with hyphens")
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        If CountChars(SKeyTBox1.Text, "-") <> 3 Then
            MsgBox("Invalid Key")
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        ' The suggested name matters: Button3_Click_1 rejects any path containing
        ' "Activation_Request.xml", so a response file must be saved under another name.
        SaveFileDialog1.FileName = "Activation_Request.xml"
        SaveFileDialog1.Filter = "XML File(*.xml)|*.xml"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'Generate Machine ID Details
            Dim MI As MachineID = New MachineID()
            Dim CpuID As String = MI.GetCPUID
            Dim MACID As String = MI.GetMacID
            Dim BIOSID As String = MI.GetBiosID
            Dim DiskID As String = MI.GetDiskID

            'Write the Activation Data to be exported
            Dim xw As New Xml.XmlTextWriter(SaveFileDialog1.FileName, System.Text.Encoding.UTF8)
            ' True writes standalone="yes" in the XML declaration.
            xw.WriteStartDocument(True)
            xw.Formatting = Xml.Formatting.Indented
            xw.Indentation = 2
            ' The element names here are the ones Button3_Click_1 reads back: ActivationData as
            ' the root with Name, Email, Key, CpuID, MacID, BiosID and DiskID children.
            xw.WriteStartElement("ActivationData")
            xw.WriteStartElement("Name")
            xw.WriteString(CNameTbox.Text)
            xw.WriteEndElement()
            xw.WriteStartElement("Email")
            xw.WriteString(CEmailTbox.Text)
            xw.WriteEndElement()

            xw.WriteStartElement("Key")
            xw.WriteString(SKeyTBox1.Text)
            xw.WriteEndElement()

            xw.WriteStartElement("CpuID")
            xw.WriteString(CpuID)
            xw.WriteEndElement()

            xw.WriteStartElement("MacID")
            xw.WriteString(MACID)
            xw.WriteEndElement()

            xw.WriteStartElement("BiosID")
            xw.WriteString(BIOSID)
            xw.WriteEndElement()

            xw.WriteStartElement("DiskID")
            xw.WriteString(DiskID)
            xw.WriteEndElement()

            ' Closes the ActivationData root; Close then flushes the writer and releases the file.
            xw.WriteEndElement()
            xw.WriteEndDocument()
            xw.Close()
            MsgBox("File Saved Successfully." & vbCrLf & "Please email this file to support@vendor.example to get activation " &
                   "code")
        End If
        ' Keeps the normal path from falling through into the error handler below.
        Exit Sub
lb1:
        MsgBox("Error in Saving Activation Request File" + vbCrLf + Err.Description)


    End Sub

    ''' <summary>
    ''' Only fills the path box; the file is read when the activate button (Button3_Click_1) is
    ''' pressed.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        OpenFileDialog1.Filter = "Activation Response File *.xml|*.xml"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ACResponseFileTbox.Text = OpenFileDialog1.FileName
        End If
    End Sub
    ''' <summary>
    ''' Reverses EncryptRJ256. It uses Rijndael with 256-bit key and block, CBC mode and zero
    ''' padding, with key and IV taken from the ASCII bytes of the strings, so each must be 32 ASCII
    ''' characters to make 32 bytes. The input is Base64 ciphertext, and the decrypted bytes are
    ''' read once into a buffer and returned as ASCII text.
    ''' </summary>
    Function DecryptRJ256(ByVal prm_key As String, ByVal prm_iv As String, ByVal prm_text_to_decrypt As String)

        Dim sEncryptedString As String = prm_text_to_decrypt

        Dim myRijndael As New System.Security.Cryptography.RijndaelManaged()
        myRijndael.Padding = Security.Cryptography.PaddingMode.Zeros
        myRijndael.Mode = Security.Cryptography.CipherMode.CBC
        myRijndael.KeySize = 256
        myRijndael.BlockSize = 256

        Dim key() As Byte
        Dim IV() As Byte

        key = System.Text.Encoding.ASCII.GetBytes(prm_key)
        IV = System.Text.Encoding.ASCII.GetBytes(prm_iv)

        Dim decryptor As System.Security.Cryptography.ICryptoTransform = myRijndael.CreateDecryptor(key, IV)

        Dim encryptedBytes() As Byte = Convert.FromBase64String(sEncryptedString)
        Dim fromEncrypt() As Byte = New Byte(encryptedBytes.Length) {}

        Dim msDecrypt As New System.IO.MemoryStream(encryptedBytes)
        Dim csDecrypt As New System.Security.Cryptography.CryptoStream(msDecrypt, decryptor, System.Security.Cryptography.CryptoStreamMode.Read)
        csDecrypt.Read(fromEncrypt, 0, fromEncrypt.Length)
        Return System.Text.ASCIIEncoding.ASCII.GetString(fromEncrypt)
    End Function


    ''' <summary>
    ''' Encrypts ASCII text with the same Rijndael settings as DecryptRJ256 and returns Base64. Zero
    ''' padding rounds the input up to whole 32-byte blocks: 10 characters give 32 cipher bytes,
    ''' which are 44 Base64 characters.
    ''' </summary>
    Function EncryptRJ256(ByVal prm_key As String, ByVal prm_iv As String, ByVal prm_text_to_encrypt As String) As String
        Dim sToEncrypt As String = prm_text_to_encrypt

        Dim myRijndael As New System.Security.Cryptography.RijndaelManaged()
        myRijndael.Padding = System.Security.Cryptography.PaddingMode.Zeros
        myRijndael.Mode = System.Security.Cryptography.CipherMode.CBC
        myRijndael.KeySize = 256
        myRijndael.BlockSize = 256

        Dim encrypted As Byte()


        Dim toEncryptArray As Byte()
        Dim key As Byte()
        Dim IV As Byte()


        key = System.Text.Encoding.ASCII.GetBytes(prm_key)
        IV = System.Text.Encoding.ASCII.GetBytes(prm_iv)


        Dim encryptor As System.Security.Cryptography.ICryptoTransform = myRijndael.CreateEncryptor(key, IV)

        Dim msEncrypt As New System.IO.MemoryStream()
        Dim csEncrypt As New System.Security.Cryptography.CryptoStream(msEncrypt, encryptor, System.Security.Cryptography.CryptoStreamMode.Write)

        toEncryptArray = System.Text.Encoding.ASCII.GetBytes(sToEncrypt)

        csEncrypt.Write(toEncryptArray, 0, toEncryptArray.Length)
        ' FlushFinalBlock writes the last padded block; reading msEncrypt before it would lose
        ' that block.
        csEncrypt.FlushFinalBlock()


        encrypted = msEncrypt.ToArray()


        Return System.Convert.ToBase64String(encrypted)
    End Function

    ''' <summary>
    ''' Completes offline activation from a response file. It checks the path, extension and file
    ''' name, reads the fields under ActivationData, decrypts them, and compares the four hardware
    ''' IDs with this machine's IDs. Any runtime error, such as a missing element or bad Base64,
    ''' jumps to lb1.
    ''' </summary>
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error GoTo lb1
        If ACResponseFileTbox.Text = Nothing Then
            MsgBox("Please Enter the path of Activation Response File. Or Click Browse button to locate it")
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        ' The extension comes from Module1.GetExt and is uppercased, so "xml" and "XML" both pass.
        If UCase(Module1.GetExt(ACResponseFileTbox.Text)) <> "XML" Then
            MsgBox("The Activation Response File should be an XML file. Please enter a valid FileName")
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        If InStr(ACResponseFileTbox.Text, "Activation_Request.xml") > 0 Then
            MsgBox("Please open Activation Response File and not Activation Request File")
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If

        Dim doc As New Xml.XmlDocument
        ' With no resolver, loading doesn't fetch external DTDs or entities referenced by the
        ' file.
        doc.XmlResolver = Nothing
        doc.Load(ACResponseFileTbox.Text)
        ' The absolute path selects the root ActivationData element. If a child is missing,
        ' SelectSingleNode returns Nothing and reading InnerText raises an error that lb1 handles.
        Dim PopNodes As Xml.XmlNodeList = doc.DocumentElement.SelectNodes("/ActivationData")


        Dim CName As String = ""
        Dim CEmail As String = ""
        Dim SKey As String = ""
        Dim MCpuID As String = ""
        Dim MMacID As String = ""
        Dim MBiosID As String = ""
        Dim MDiskID As String = ""


        For Each ActivationData As Xml.XmlNode In PopNodes

            CName = ActivationData.SelectSingleNode("Name").InnerText
            CEmail = ActivationData.SelectSingleNode("Email").InnerText
            MCpuID = ActivationData.SelectSingleNode("CpuID").InnerText
            MMacID = ActivationData.SelectSingleNode("MacID").InnerText
            MBiosID = ActivationData.SelectSingleNode("BiosID").InnerText
            MDiskID = ActivationData.SelectSingleNode("DiskID").InnerText
            SKey = ActivationData.SelectSingleNode("Key").InnerText
        Next
        ' A request file stores the key in plain form with three hyphens, while a response holds
        ' Base64 ciphertext, which never contains a hyphen.
        If CountChars(SKey, "-") = 3 Then
            MsgBox("This does not seem to be an Activation Response File." & vbCrLf & _
                   "Please open Activation Response File and not Activation Request File")
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        'Decrypt the Machine ID Details
        Dim PrimaryKey As String = "PRIMARY_KEY_PLACEHOLDER_32_CHARS"
        Dim SecondaryKey As String = "SECONDARY_KEY_PLACEHOLDER_32CHRS"
        ' The same key and IV decrypt all five fields; the decrypted key, not the ciphertext, is
        ' what gets stored on success.
        Dim bCpuID As String = DecryptRJ256(PrimaryKey, SecondaryKey, MCpuID)
        Dim bMacID As String = DecryptRJ256(PrimaryKey, SecondaryKey, MMacID)
        Dim bBiosID As String = DecryptRJ256(PrimaryKey, SecondaryKey, MBiosID)
        Dim bDiskID As String = DecryptRJ256(PrimaryKey, SecondaryKey, MDiskID)
        Dim bskey As String = DecryptRJ256(PrimaryKey, SecondaryKey, SKey)


        'Get Machine ID Details
        Dim MI As MachineID = New MachineID()
        Dim CpuID As String = MI.GetCPUID
        Dim MACID As String = MI.GetMacID
        Dim BIOSID As String = MI.GetBiosID
        Dim DiskID As String = MI.GetDiskID

        ' Mscore counts how many of the four IDs match this machine exactly, with case mattering.
        ' Two or more are enough: if the disk and network card were replaced but CPU and BIOS
        ' still match, the score is 2 and activation succeeds; if only the CPU matches, the score
        ' is 1 and it is refused.
        Dim Mscore As Integer = 0
        If String.Compare(bCpuID, CpuID) = 0 Then
            Mscore = Mscore + 1
        End If
        If String.Compare(bMacID, MACID) = 0 Then
            Mscore = Mscore + 1
        End If
        If String.Compare(bBiosID, BIOSID) = 0 Then
            Mscore = Mscore + 1
        End If
        If String.Compare(bDiskID, DiskID) = 0 Then
            Mscore = Mscore + 1
        End If
        If Mscore >= 2 Then
            Me.Cursor = Cursors.Default
            SaveSetting("LanroVex", "DL", "SKey", bskey)
            MsgBox("Successfully Activated. Please Restart Data Loader")
            Application.Restart()
        Else
            MsgBox("This Serial Key is not valid for this system")
        End If

        ' Keeps the normal path from falling through into the error handler below.
        Exit Sub
lb1:
        MsgBox("Error in Registering" + vbCrLf + Err.Description + vbCrLf + "Please Contact Data Loader Support")
    End Sub

    ''' <summary>
    ''' One shared hint label, Label27, serves the name, key and email boxes. Each GotFocus places
    ''' it 2 pixels above the focused box's top, and the matching LostFocus hides it.
    ''' </summary>
    Private Sub CustNameTbox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustNameTbox.GotFocus
        DoLabelBlink("Please Enter Yourname or Company Name to register", CustNameTbox.Top - 2)
    End Sub

    Private Sub CustNameTbox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustNameTbox.LostFocus
        Label27.Visible = False
    End Sub

    Private Sub SkeyTBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SkeyTBox.GotFocus
        DoLabelBlink("Enter the Product Key you have received in Order Confirmation Page / Email", SkeyTBox.Top - 2)
    End Sub
    Private Sub SkeyTBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SkeyTBox.LostFocus
        Label27.Visible = False
    End Sub

    Private Sub CustEmailTbox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustEmailTbox.GotFocus

        DoLabelBlink("Enter the email to register", CustEmailTbox.Top - 2)
    End Sub

    Private Sub CustEmailTbox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustEmailTbox.LostFocus
        Label27.Visible = False
    End Sub

    ''' <summary>
    ''' Only sets the label's text, its vertical position and its visibility; the LostFocus handlers
    ''' hide it again.
    ''' </summary>
    Private Sub DoLabelBlink(ByVal LText As String, ByVal TopPos As Integer)
        Label27.Text = LText
        Label27.Top = TopPos
        Label27.Visible = True

    End Sub
    ''' <summary>
    ''' True only when a ping to the server host gets a reply. Exceptions, such as a host name that
    ''' can't be resolved, are caught and reported as False.
    ''' </summary>
    Public Function HaveInternetConnection() As Boolean
        Try
            Return My.Computer.Network.Ping("www.vendor.example")
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns from the offline request page to the main page and keeps the form open.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        TabControl1.TabPages("OfflineActivationPage").Hide()
        TabControl1.TabPages("ActivationMainPage").Show()
        Me.DialogResult = Windows.Forms.DialogResult.None

    End Sub
End Class
