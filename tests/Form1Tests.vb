Imports System.IO
Imports System.Reflection
Imports Xunit

Public Class Form1Tests

    ''' <summary>
    ''' Every test reads and writes its saved files in this folder under the user's Documents, and
    ''' each test uses its own file names.
    ''' </summary>
    Private Shared ReadOnly Folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Encrypted")
    ''' <summary>
    ''' The program appends this after the message before encrypting, so a decrypted file is
    ''' expected to equal the message followed by this text.
    ''' </summary>
    Private Const Footer As String = vbCrLf & vbCrLf & "Encrypted with KiwiCryptor ©2014"

    ' The program's own start, which names Form1 as the main form.
    Private Class Start
        Inherits KiwiCryptor.My.MyApplication

        ''' <summary>
        ''' OnCreateMainForm is protected in the application base, so a subclass is needed to call
        ''' it. It sets MainForm without running the application loop, and Show displays the form so
        ''' its controls can be clicked.
        ''' </summary>
        Friend Shared Function Open() As Form1
            Dim application As New Start()
            application.OnCreateMainForm()
            application.MainForm.Show()
            Return DirectCast(application.MainForm, Form1)
        End Function
    End Class

    ' Clicks a button and answers each dialog that it opens, in turn: a String is typed into the input box
    ' and accepted, a DialogResult closes the message box. Returns the messages shown.
    Private Shared Function Click(button As Button, ParamArray answers() As Object) As List(Of String)
        ' The queue holds the scripted answers in order. The set records the dialogs already
        ' answered, so a dialog that stays open over several ticks is answered only once.
        Dim messages As New List(Of String), queue As New Queue(Of Object)(answers), answered As New HashSet(Of Form)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    ' The WinForms timer ticks on the UI thread, so it still fires while
                    ' PerformClick is blocked inside a dialog's modal loop. answered.Add returns
                    ' False for a dialog seen before.
                    For Each dialog In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.Modal AndAlso answered.Add(f)).ToList()
                        ' Only forms with a non-public instance field of this name add text to the
                        ' result. Other dialogs add nothing.
                        Dim text = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        If text IsNot Nothing Then messages.Add(CStr(text.GetValue(dialog)))
                        ' Once the answers run out, any further dialog is cancelled, so an
                        ' unexpected dialog closes instead of blocking the test.
                        Dim answer = If(queue.Count > 0, queue.Dequeue(), DialogResult.Cancel)
                        If TypeOf answer Is String Then
                            ' Single requires the dialog to hold exactly one TextBox.
                            dialog.Controls.OfType(Of TextBox)().Single().Text = CStr(answer)
                            answer = DialogResult.OK
                        End If
                        ' Setting DialogResult on a modal form closes it and hands that value back
                        ' to the code that showed it.
                        dialog.DialogResult = CType(answer, DialogResult)
                    Next
                End Sub
            timer.Start()
            button.PerformClick()
        End Using
        ' Every scripted answer must have been used. For example, Click(cmdEnter, OK, "used", OK,
        ' "other") needs four dialogs in that order.
        Assert.Empty(queue)
        Return messages
    End Function

    ''' <summary>
    ''' cmdEncrypt is clicked with no answers, so any dialog it opened would be cancelled. The
    ''' passwords are filled in after the click.
    ''' </summary>
    Private Shared Sub EnterPasswords(form As Form1, message As String, password As String, retyped As String)
        form.txtMessage.Text = message
        Click(form.cmdEncrypt)
        form.txtPass.Text = password
        form.txtPass2.Text = retyped
    End Sub

    Private Shared Function Save(form As Form1, message As String, password As String, name As String) As List(Of String)
        EnterPasswords(form, message, password, password)
        ' OK closes the first message box, and the name is typed into the input box that follows.
        Return Click(form.cmdEnter, DialogResult.OK, name)
    End Function

    Private Shared Function Decrypt(name As String, password As String) As String
        ' A saved file is named after the name answered in the input box plus ".txt", and it needs
        ' the same password that was used to save it.
        Return New Form1.Simple3Des(password).DecryptData(File.ReadAllText(Path.Combine(Folder, name & ".txt")))
    End Function

    <Fact>
    Public Sub StartOpensTheWindowAndMakesTheFolder()
        ' The folder is deleted first, so the test proves that opening the form creates it.
        If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
        Using form = Start.Open()
            Assert.Equal("KiwiCryptor - AES Encryption", form.Text)
            Assert.True(Directory.Exists(Folder))
            Assert.False(form.GroupBox1.Enabled)
            Assert.Equal("Select file to decrypt", form.ToolTip1.GetToolTip(form.cmdDecrypt))
        End Using
    End Sub

    <Fact>
    Public Sub AboutTellsWhereTheFilesAreKept()
        Using form = Start.Open()
            Assert.Contains("\Documents\Encrypted", Click(form.Button1, DialogResult.OK).Single())
        End Using
    End Sub

    <Fact>
    Public Sub EncryptSavesTheMessageWithItsFooter()
        Using form = Start.Open()
            Assert.Equal({"Password created successfully!"}, Save(form, "secret", "pw", "saved"))
            Assert.Equal("secret" & Footer, Decrypt("saved", "pw"))
            ' Assert.EndsWith takes the expected ending first, so the label must end with the
            ' whole contents of the file.
            Assert.EndsWith(File.ReadAllText(Path.Combine(Folder, "saved.txt")), form.lblInfo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MismatchedPasswordsAreRefusedAndCleared()
        Using form = Start.Open()
            EnterPasswords(form, "secret", "one", "two")
            Assert.Equal({"Passwords do not match!"}, Click(form.cmdEnter, DialogResult.OK))
            Assert.Equal("", form.txtPass.Text & form.txtPass2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UsedNameIsRefusedAndAskedAgain()
        Using form = Start.Open()
            Save(form, "first", "pw", "used")
            EnterPasswords(form, "second", "pw", "pw")
            ' The second save is first answered with "used", which is refused with a message. It
            ' is then asked again and saved as "other", and the first file stays unchanged.
            Assert.Equal({"Password created successfully!", "File exists, please enter a different name"},
                         Click(form.cmdEnter, DialogResult.OK, "used", DialogResult.OK, "other"))
            Assert.Equal("first" & Footer, Decrypt("used", "pw"))
            Assert.Equal("second" & Footer, Decrypt("other", "pw"))
        End Using
    End Sub

    <Fact>
    Public Sub DecryptShowsTheOriginalTextForItsPasswordOnly()
        Using form = Start.Open()
            Save(form, "secret", "pw", "todecrypt")
            ' The answers fill the two input boxes in order: the file name, then the password.
            Click(form.cmdDecrypt, "todecrypt", "pw")
            Assert.Equal("Successful Decryption!" & vbCrLf & "Original Text:" & vbCrLf & vbCrLf & "secret" & Footer, form.lblInfo.Text)
            Click(form.cmdDecrypt, "todecrypt", "wrong")
            Assert.Equal("The data could not be decrypted with that password.", form.lblInfo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheFileOnYesWithItsPasswordOnly()
        Using form = Start.Open()
            Save(form, "secret", "pw", "todelete")
            ' With a wrong password no message box appears, and only the label reports the
            ' failure.
            Assert.Empty(Click(form.cmdDelete, "todelete", "wrong"))
            Assert.Equal("The file could not be deleted with that password.", form.lblInfo.Text)
            ' The confirmation is answered No, so the file must remain.
            Click(form.cmdDelete, "todelete", "pw", DialogResult.No)
            Assert.True(File.Exists(Path.Combine(Folder, "todelete.txt")))
            Click(form.cmdDelete, "todelete", "pw", DialogResult.Yes)
            Assert.False(File.Exists(Path.Combine(Folder, "todelete.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub UnknownNameIsNotFoundAndResetsTheForm()
        Using form = Start.Open()
            For Each button In {form.cmdDecrypt, form.cmdDelete}
                form.txtMessage.Text = "typed"
                ' The unknown name is typed, then the "File Not Found" box is closed with OK.
                Assert.Equal({"File Not Found"}, Click(button, "unknown", DialogResult.OK))
                Assert.Equal("", form.txtMessage.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ResetClearsTheForm()
        Using form = Start.Open()
            form.txtMessage.Text = "typed"
            form.lblInfo.Text = "info"
            form.txtPass.Text = "one"
            form.txtPass2.Text = "two"
            form.chkDisplay.Checked = True
            Click(form.cmdReset)
            Assert.Equal("", form.txtMessage.Text & form.lblInfo.Text & form.txtPass.Text & form.txtPass2.Text)
            Assert.False(form.chkDisplay.Checked)
            Assert.Equal("Enter text to encrypt", form.lblMessage.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DisplayPasswordUnmasksAndMasks()
        Using form = Start.Open()
            Click(form.cmdEncrypt)
            form.chkDisplay.Checked = True
            ' A PasswordChar of ChrW(0) shows the characters unmasked. Joining both boxes'
            ' characters checks both in one assert.
            Assert.Equal(ChrW(0) & ChrW(0), form.txtPass.PasswordChar & form.txtPass2.PasswordChar)
            form.chkDisplay.Checked = False
            ' Each box masks its text with '*'.
            Assert.Equal("**", form.txtPass.PasswordChar & form.txtPass2.PasswordChar)
        End Using
    End Sub

    <Fact>
    Public Sub Simple3DesDecryptsWithTheSamePassword()
        ' Two separately built instances with the same password must round-trip the text.
        Assert.Equal("text", New Form1.Simple3Des("pw").DecryptData(New Form1.Simple3Des("pw").EncryptData("text")))
    End Sub

End Class
