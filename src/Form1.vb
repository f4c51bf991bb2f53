Imports System.IO
Imports System.Text


Public Class Form1

    Private pass As String

    '' About Popup button
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        MsgBox("KiwiCryptor ©2014" & vbNewLine & vbNewLine _
               & "Your encrypted files are stored at:" & vbNewLine & "C:\Users\YourUserName\Documents\Encrypted" & vbNewLine _
               & "You must set your preference to show hidden files to locate the folder" & vbNewLine _
               & "or enter the address directly into the search bar")
    End Sub

    '' Enable the Create Password Dialog and Disable the Create File Dialog
    Private Sub enterpass()
        Me.Size = Me.MaximumSize
        GroupBox1.Enabled = True
        GroupBox2.Enabled = False
    End Sub

    'Encrypt the message and save it to a new file
    Public Sub EncryptToNewFile()

        Dim s, message, filename As String
        message = txtMessage.Text & vbCrLf & vbCrLf & "Encrypted with KiwiCryptor ©2014"
        filename = InputBox("Specify New File Name")
        If filename = "" Then Exit Sub
        Dim Des3 As New Simple3Des(pass)
        s = Des3.EncryptData(message)

        If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Encrypted\" & filename & ".txt") Then
            MsgBox("File exists, please enter a different name")
            EncryptToNewFile()
        Else
            lblInfo.Text = "Successfully encrypted using AES" & vbCrLf & "Encrypted Text:" & vbCrLf & vbCrLf & s
            My.Computer.FileSystem.WriteAllText(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Encrypted\" _
                                                & filename & ".txt", s, False)
        End If

    End Sub


    Public Sub DecryptSavedFile()
        'decrypt a saved file

        Try
            Dim s, originalFile, filename As String
            filename = InputBox("Select File to Decrypt")
            originalFile = My.Computer.FileSystem.ReadAllText(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                                                              & "\Encrypted\" & filename & ".txt")

            Dim passwd As String
            passwd = InputBox("Enter the password:")
            Dim Des3 As New Simple3Des(passwd)
            Try
                s = Des3.DecryptData(originalFile)
                lblInfo.Text = "Successful Decryption!" & vbCrLf & "Original Text:" & vbCrLf & vbCrLf & s
            Catch ex As System.Security.Cryptography.CryptographicException
                lblInfo.Text = "The data could not be decrypted with that password."
            End Try
        Catch ex As Exception
            MsgBox(If(TypeOf ex Is FileNotFoundException, "File Not Found", ex.Message))
            cmdReset.PerformClick()
        End Try
    End Sub

    Private Sub cmdEncrypt_Click(sender As System.Object, e As System.EventArgs) Handles cmdEncrypt.Click
        enterpass()
    End Sub

    Private Sub cmdDecrypt_Click(sender As System.Object, e As System.EventArgs) Handles cmdDecrypt.Click
        DecryptSavedFile()
    End Sub

    Private Sub cmdReset_Click(sender As System.Object, e As System.EventArgs) Handles cmdReset.Click
        txtMessage.Text = ""
        lblInfo.Text = ""
        lblMessage.Text = "Enter text to encrypt"
        txtPass.Text = ""
        txtPass2.Text = ""
        chkDisplay.Checked = False
    End Sub

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ToolTip1.SetToolTip(Me.cmdDecrypt, "Select file to decrypt")
        ToolTip2.SetToolTip(Me.cmdEncrypt, "Encrypt text from text box")
        lblMessage.Text = "Enter text to encrypt:"

        'Create hidden folder in documents called Encrypted
        If System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Encrypted") = False Then
            System.IO.Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Encrypted")
            System.IO.File.SetAttributes(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Encrypted", FileAttributes.Hidden)
        End If

        'Disable password entering on load
        GroupBox1.Enabled = False
    End Sub

    'Click ok and Enable Functionality of Create Files
    Private Sub cmdEnter_Click(sender As System.Object, e As System.EventArgs) Handles cmdEnter.Click
        If txtPass2.Text = txtPass.Text Then
            pass = txtPass2.Text
            MsgBox("Password created successfully!")
            Me.Size = Me.MinimumSize
            GroupBox2.Enabled = True
            EncryptToNewFile()
            txtMessage.Text = ""
            GroupBox1.Enabled = False
        Else
            MsgBox("Passwords do not match!")
            txtPass.Text = ""
            txtPass2.Text = ""

        End If
    End Sub

    'Displays or hides the password
    Private Sub chkDisplay_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkDisplay.CheckedChanged
        If chkDisplay.Checked = True Then
            txtPass.PasswordChar = Nothing
            txtPass2.PasswordChar = Nothing
        Else
            txtPass.PasswordChar = "*"
            txtPass2.PasswordChar = "*"
        End If
    End Sub

    'Clicking Enter on second password box acts as hitting OK button
    Private Sub txtPass2_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtPass2.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdEnter.PerformClick()
        End If
    End Sub

    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        Try

            ' Delete a file
            Dim s, originalFile, filename As String
            filename = InputBox("Select File to Delete")
            originalFile = My.Computer.FileSystem.ReadAllText(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                                                          & "\Encrypted\" & filename & ".txt")

            Dim passwd As String
            passwd = InputBox("Enter the password:")
            Dim Des3 As New Simple3Des(passwd)
            Try
                Des3.DecryptData(originalFile)
            Catch ex As System.Security.Cryptography.CryptographicException
                lblInfo.Text = "The file could not be deleted with that password."
                Exit Sub
            End Try

            ' So now let's delete the file...
            s = MsgBox("Are you sure you want to delete this file?", MsgBoxStyle.YesNo)

            If s = vbYes Then
                My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Encrypted\" & filename & ".txt")
            Else
                Reset()
            End If

        Catch ex As Exception
            MsgBox(If(TypeOf ex Is FileNotFoundException, "File Not Found", ex.Message))
            cmdReset.PerformClick()
        End Try

    End Sub


#Region "Using The Encryption Class"
    ' TRIPLE DES ENCRYPTION CLASS.
    Public NotInheritable Class Simple3Des
        Private TripleDes As New System.Security.Cryptography.TripleDESCryptoServiceProvider
        ' INITAILIZE THE CLASS WITH A KEY AND AN INITIALISATION VECTOR
        Public Sub New(ByVal key As String)
            ' KEY MUST BE 24 BYTES
            TripleDes.Key = TruncateHash(key, TripleDes.KeySize \ 8)
            TripleDes.IV = TruncateHash("", TripleDes.BlockSize \ 8)
        End Sub
        ' TRUNCATE THE KEY IF NEEDED
        Private Function TruncateHash(
                ByVal key As String,
                ByVal length As Integer) As Byte()

            Dim sha1 As New System.Security.Cryptography.SHA1CryptoServiceProvider

            ' HASH THE KEY 
            Dim keyBytes() As Byte =
                System.Text.Encoding.Unicode.GetBytes(key)
            Dim hash() As Byte = sha1.ComputeHash(keyBytes)

            ' TRUNCATE OR PAD THE HASH
            ReDim Preserve hash(length - 1)
            Return hash
        End Function
        ' ENCRYPT DATA
        Public Function EncryptData(
                ByVal plaintext As String) As String

            ' Convert the plaintext string to a byte array. 
            Dim plaintextBytes() As Byte =
                System.Text.Encoding.Unicode.GetBytes(plaintext)


            ' Create the stream.
            Dim ms As New System.IO.MemoryStream
            ' Create the encoder to write to the stream.
            Dim encStream As New System.Security.Cryptography.CryptoStream(ms,
                TripleDes.CreateEncryptor(),
                System.Security.Cryptography.CryptoStreamMode.Write)


            ' Use the crypto stream to write the byte array to the stream.
            encStream.Write(plaintextBytes, 0, plaintextBytes.Length)
            encStream.FlushFinalBlock()


            ' Convert the encrypted stream to a printable string.
            Return Convert.ToBase64String(ms.ToArray)
        End Function

        ' DECRYPT DATA
        Public Function DecryptData(
                ByVal encryptedtext As String) As String

            ' Convert the encrypted text string to a byte array. 
            Dim encryptedBytes() As Byte = Convert.FromBase64String(encryptedtext)

            ' Create the stream.
            Dim ms As New System.IO.MemoryStream
            ' Create the decoder to write to the stream.
            Dim decStream As New System.Security.Cryptography.CryptoStream(ms,
                TripleDes.CreateDecryptor(),
                System.Security.Cryptography.CryptoStreamMode.Write)


            ' Use the crypto stream to write the byte array to the stream.
            decStream.Write(encryptedBytes, 0, encryptedBytes.Length)
            decStream.FlushFinalBlock()

            ' Convert the plaintext stream to a string.
            Return System.Text.Encoding.Unicode.GetString(ms.ToArray)
        End Function
    End Class
#End Region

End Class
