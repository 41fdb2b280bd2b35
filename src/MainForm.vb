Imports System.Runtime.InteropServices
Imports System.Security.Cryptography

''' <summary>
''' The program's main window: the user picks a source file, a destination, an algorithm, a level
''' and a password, and the form hands the work to CryptoClass and reports progress on the action
''' button.
''' </summary>
Public Class MainForm
    ''' <summary>
    ''' file holds the full source path and destFile the full destination path; the text boxes show
    ''' only the file names, and the tooltips show these full paths.
    ''' </summary>
    Private file, destFile As String
    ''' <summary>
    ''' Set by Core before the progress handler is attached, so ProgressChanged knows whether to say
    ''' "Encrypting" or "Decrypting".
    ''' </summary>
    Private encrypting As Boolean
    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const MF_BYPOSITION As Integer = &H400
    ''' <summary>
    ''' Command IDs for the two system-menu items added in MainForm_Load; WndProc matches
    ''' WM_SYSCOMMAND's WParam against these same values.
    ''' </summary>
    Private Const _About As Integer = 1000
    Private Const Contact As Integer = 1001

    ''' <summary>
    ''' Handles the two custom system-menu commands and returns early so the base window procedure
    ''' never sees them; every other message, including other system commands, falls through to
    ''' MyBase.WndProc.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef msg As Message)
        If msg.Msg = WM_SYSCOMMAND Then
            Select Case msg.WParam.ToInt32()
                Case _About
                    About.ShowDialog()
                    Return
                Case Contact
                    Process.Start("mailto:contact@developer.example")
                    Return
            End Select
        End If
        MyBase.WndProc(msg)
    End Sub

    <DllImport("user32.dll")>
    Private Shared Function GetSystemMenu(ByVal hWnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
    End Function

    <DllImport("user32.dll")>
    Private Shared Function InsertMenu(ByVal hMenu As IntPtr, ByVal wPosition As Integer, ByVal wFlags As Integer, ByVal wIDNewItem As Integer, ByVal lpNewItem As String) As Boolean
    End Function

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Turns off the WinForms cross-thread check, so handlers such as ProgressChanged can set
        ' control properties from whichever thread raises them.
        CheckForIllegalCrossThreadCalls = False

        ' Passing False returns the window's own system menu for editing, so the inserts below
        ' change the menu the user actually sees.
        Dim sysMenuHandle As IntPtr = GetSystemMenu(Handle, False)
        ' MF_BYPOSITION makes 5 and 6 menu positions rather than item IDs; the IDs passed in the
        ' fourth argument are what WndProc later receives.
        InsertMenu(sysMenuHandle, 5, MF_BYPOSITION, _About, "About EasyCrypt")
        InsertMenu(sysMenuHandle, 6, MF_BYPOSITION, Contact, "Contact the developer")

        ' Same defaults as ResetFormCompletely and ResetFormPartly: first algorithm, middle level.
        AlgCb.SelectedIndex = 0
        EncLvlCb.SelectedIndex = 1
    End Sub

    Private Sub ChooseFileBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChooseFileBtn.Click

        Dim ofd As New OpenFileDialog With {
                .Title = "Select a file ...",
                .Filter = "All Files (*.*)|*.*"
            }

        ' The Using block disposes the dialog after the choice, whether or not the user confirmed
        ' it.
        Using ofd
            If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
                FileTb.Text = IO.Path.GetFileName(ofd.FileName)
                file = ofd.FileName
                ' Derives a default destination from the mode. For example, decrypting
                ' "C:\x\report.pdf.easycrypt" (20 characters in the name) drops the last 10
                ' characters, the length of ".easycrypt", giving "report.pdf".
                If DecryptRb.Checked Then
                    If file.EndsWith(".easycrypt") Then
                        Dim filedest As String = file.Remove((file.Length - 10), 10)
                        DestFileTb.Text = IO.Path.GetFileName(filedest)
                        destFile = filedest
                    Else
                        ' Without the suffix the destination equals the source; Core then writes
                        ' to a ".dectmp" temporary file and renames it over the source.
                        DestFileTb.Text = IO.Path.GetFileName(file)
                        destFile = file
                    End If
                Else
                    ' Encrypting always appends ".easycrypt", so the default never equals the
                    ' source in this mode.
                    DestFileTb.Text = IO.Path.GetFileName(file) + ".easycrypt"
                    destFile = file + ".easycrypt"
                End If
            End If
        End Using

    End Sub

    Private Sub ChooseDestFileBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChooseDestFileBtn.Click
        Dim filter As String
        ' Only in encrypt mode does the save dialog offer the ".easycrypt" filter first; the
        ' suggested name comes from the current destFile.
        If DecryptRb.Checked Then
            filter = "All Files (*.*)|*.*"
        Else
            filter = "EasyCrypt encrypted file (*.easycrypt)|*.easycrypt|All Files (*.*)|*.*"
        End If

        Dim sfd As New SaveFileDialog With {
                .Title = "Select the file destination ...",
                .Filter = filter,
                .FileName = IO.Path.GetFileName(destFile)
            }

        Using sfd
            If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
                DestFileTb.Text = IO.Path.GetFileName(sfd.FileName)
                destFile = sfd.FileName
            End If
        End Using
    End Sub

    Private Sub ActionBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActionBtn.Click

        ' Checks the displayed names rather than the path fields; both boxes are filled together
        ' with file and destFile by the choosers and CheckBox1_CheckedChanged.
        If String.IsNullOrEmpty(FileTb.Text) Or String.IsNullOrEmpty(DestFileTb.Text) Then
            MessageBox.Show("Please choose an source and/or destination file!", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        ' Or does not short-circuit, so every test runs. Since the two entries must be equal, the
        ' length tests together require at least 4 characters, which already excludes empty
        ' passwords.
        If Not ConfirmPwdTb.Text.Equals(PwdTb.Text) Or
                String.IsNullOrEmpty(PwdTb.Text) Or
                String.IsNullOrEmpty(ConfirmPwdTb.Text) Or
                PwdTb.Text.Length < 4 Or
                ConfirmPwdTb.Text.Length < 4 Then
            MessageBox.Show("Passwords don't match, are empty or under the length of 4 characters!", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        ' Only one radio button is checked at a time, so exactly one Core call runs; Core reads
        ' all other settings from the controls itself.
        If EncryptRb.Checked Then
            Core(True)
        ElseIf DecryptRb.Checked Then
            Core(False)
        End If

    End Sub

    Private Sub FileTb_MouseHover(sender As Object, e As EventArgs) Handles FileTb.MouseHover
        ' The tooltip appears 2 pixels below the pointer, in form coordinates, for 5500 ms, and
        ' shows the full path that the text box trims to a file name.
        Dim tipLocation As Point = Me.PointToClient(MousePosition)
        tipLocation.Y += 2
        ToolTip1.Show(file, Me, tipLocation, 5500)
    End Sub

    Private Sub FileTb_MouseLeave(sender As Object, e As EventArgs) Handles FileTb.MouseLeave
        ToolTip1.Hide(Me)
    End Sub

    Private Sub DestFileTb_MouseHover(sender As Object, e As EventArgs) Handles DestFileTb.MouseHover
        Dim tipLocation As Point = Me.PointToClient(MousePosition)
        tipLocation.Y += 2
        ToolTip1.Show(destFile, Me, tipLocation, 5500)
    End Sub

    Private Sub DestFileTb_MouseLeave(sender As Object, e As EventArgs) Handles DestFileTb.MouseLeave
        ToolTip1.Hide(Me)
    End Sub

    Private Sub EncryptRb_CheckedChanged(sender As Object, e As EventArgs) Handles EncryptRb.CheckedChanged
        ' CheckedChanged fires on both radio buttons when the selection switches; the Checked
        ' guard makes only the newly selected one reset the form, once.
        If EncryptRb.Checked Then
            ' Paths are cleared because the default destination name depends on the mode chosen
            ' when the file was picked.
            ResetFormPartly()
            ActionBtn.Text = "Encrypt!"
        End If
    End Sub

    Private Sub DecryptRb_CheckedChanged(sender As Object, e As EventArgs) Handles DecryptRb.CheckedChanged
        If DecryptRb.Checked Then
            ResetFormPartly()
            ActionBtn.Text = "Decrypt!"
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' Checked lets the user edit or browse to a custom destination; unchecking restores the
        ' default destination derived from the source path.
        If CheckBox1.Checked Then
            DestFileTb.Enabled = True
            ChooseDestFileBtn.Enabled = True
        Else
            DestFileTb.Enabled = False
            ChooseDestFileBtn.Enabled = False
            ' Skipped when no source is chosen; ResetFormPartly relies on this, since it clears
            ' file before unchecking this box.
            If Not String.IsNullOrEmpty(file) Then
                If DecryptRb.Checked Then
                    If file.EndsWith(".easycrypt") Then
                        Dim filedest As String = file.Remove((file.Length - 10), 10)
                        DestFileTb.Text = IO.Path.GetFileName(filedest)
                        destFile = filedest
                    Else
                        DestFileTb.Text = IO.Path.GetFileName(file)
                        destFile = file
                    End If
                Else
                    DestFileTb.Text = IO.Path.GetFileName(file) + ".easycrypt"
                    destFile = file + ".easycrypt"
                End If
            End If
        End If
    End Sub

    Private Sub PwdCb_CheckedChanged(sender As Object, e As EventArgs) Handles PwdCb.CheckedChanged
        ' Checking the box reveals the typed password; unchecking masks it again.
        If PwdCb.Checked Then
            PwdTb.UseSystemPasswordChar = False
        Else
            PwdTb.UseSystemPasswordChar = True
        End If
    End Sub

    Private Sub ConfirmPwdCb_CheckedChanged(sender As Object, e As EventArgs) Handles ConfirmPwdCb.CheckedChanged
        If ConfirmPwdCb.Checked Then
            ConfirmPwdTb.UseSystemPasswordChar = False
        Else
            ConfirmPwdTb.UseSystemPasswordChar = True
        End If
    End Sub

    ''' <summary>
    ''' Raised through CryptoClass.ProgressChanged while Core is attached to it; it only rewrites
    ''' the button caption, because the form is disabled during the run.
    ''' </summary>
    Private Sub ProgressChanged(percent As Integer)
        If encrypting Then
            ActionBtn.Text = "Encrypting... " & percent.ToString & "%"
        Else
            ActionBtn.Text = "Decrypting... " & percent.ToString & "%"
        End If
    End Sub

    Private Sub EnableControls()
        ' Disabling the whole form blocks input while Core awaits, and hiding the control box
        ' removes the close button until the operation ends.
        Enabled = True
        ControlBox = True
    End Sub

    Private Sub DisableControls()
        Enabled = False
        ControlBox = False
    End Sub

    Private Sub ResetFormCompletely()
        file = ""
        destFile = ""
        ' Setting EncryptRb may raise EncryptRb_CheckedChanged, which calls ResetFormPartly; the
        ' caption is still set here because no event fires when encrypt mode is already selected.
        EncryptRb.Checked = True
        ActionBtn.Text = "Encrypt!"
        FileTb.Text = ""
        DestFileTb.Text = ""
        AlgCb.SelectedIndex = 0
        EncLvlCb.SelectedIndex = 1
        PwdTb.Text = ""
        ConfirmPwdTb.Text = ""
        CheckBox1.Checked = False
        PwdCb.Checked = False
        ConfirmPwdCb.Checked = False
    End Sub

    Private Sub ResetFormPartly()
        ' file is cleared before CheckBox1 is unchecked, so the handler that runs then finds no
        ' source path and does not rebuild a destination.
        file = ""
        destFile = ""
        FileTb.Text = ""
        DestFileTb.Text = ""
        AlgCb.SelectedIndex = 0
        EncLvlCb.SelectedIndex = 1
        PwdTb.Text = ""
        ConfirmPwdTb.Text = ""
        CheckBox1.Checked = False
        PwdCb.Checked = False
        ConfirmPwdCb.Checked = False
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Process.Start("https://ko-fi.com/sampledeveloper")
    End Sub

    ' This function contains the implementation of the logic for the three encryption levels and the various encryption algorithms.
    Private Async Sub Core(encrypt As Boolean)
        If encrypt Then
            encrypting = True
            ' The form stays disabled until one of the outcome branches below re-enables it.
            DisableControls()
            AddHandler CryptoClass.ProgressChanged, AddressOf ProgressChanged
            ' Writing straight onto the source while reading it would destroy the input, so output
            ' goes to "<source>.enctmp" and is renamed over the source after success.
            If destFile.Equals(file) Then
                destFile = destFile & ".enctmp"
            End If
            Dim encrypted As Boolean
            ' The level index chooses the last two numeric arguments (16 and 4096, 32 and 8192, or
            ' 64 and 16384); the algorithm index chooses the provider and key size: 0 AES 256, 1
            ' AES 128, 2 TripleDES 192, 3 RC2 128. Any other index leaves encrypted False and
            ' takes the error branch.
            If EncLvlCb.SelectedIndex = 0 Then
                If AlgCb.SelectedIndex = 0 Then
                    ' The confirmation text is passed, which the check in ActionBtn_Click has made
                    ' equal to PwdTb.Text.
                    encrypted = Await CryptoClass.EncryptFile(file, destFile, ConfirmPwdTb.Text, New AesManaged, 256, 16, 4096)
                ElseIf AlgCb.SelectedIndex = 1 Then
                    encrypted = Await CryptoClass.EncryptFile(file, destFile, ConfirmPwdTb.Text, New AesManaged, 128, 16, 4096)
                ElseIf AlgCb.SelectedIndex = 2 Then
                    encrypted = Await CryptoClass.EncryptFile(file, destFile, ConfirmPwdTb.Text, New TripleDESCryptoServiceProvider, 192, 16, 4096)
                ElseIf AlgCb.SelectedIndex = 3 Then
                    encrypted = Await CryptoClass.EncryptFile(file, destFile, ConfirmPwdTb.Text, New RC2CryptoServiceProvider, 128, 16, 4096)
                End If
            ElseIf EncLvlCb.SelectedIndex = 1 Then
                If AlgCb.SelectedIndex = 0 Then
                    encrypted = Await CryptoClass.EncryptFile(file, destFile, ConfirmPwdTb.Text, New AesManaged, 256, 32, 8192)
                ElseIf AlgCb.SelectedIndex = 1 Then
                    encrypted = Await CryptoClass.EncryptFile(file, destFile, ConfirmPwdTb.Text, New AesManaged, 128, 32, 8192)
                ElseIf AlgCb.SelectedIndex = 2 Then
                    encrypted = Await CryptoClass.EncryptFile(file, destFile, ConfirmPwdTb.Text, New TripleDESCryptoServiceProvider, 192, 32, 8192)
                ElseIf AlgCb.SelectedIndex = 3 Then
                    encrypted = Await CryptoClass.EncryptFile(file, destFile, ConfirmPwdTb.Text, New RC2CryptoServiceProvider, 128, 32, 8192)
                End If
            ElseIf EncLvlCb.SelectedIndex = 2 Then
                If AlgCb.SelectedIndex = 0 Then
                    encrypted = Await CryptoClass.EncryptFile(file, destFile, ConfirmPwdTb.Text, New AesManaged, 256, 64, 16384)
                ElseIf AlgCb.SelectedIndex = 1 Then
                    encrypted = Await CryptoClass.EncryptFile(file, destFile, ConfirmPwdTb.Text, New AesManaged, 128, 64, 16384)
                ElseIf AlgCb.SelectedIndex = 2 Then
                    encrypted = Await CryptoClass.EncryptFile(file, destFile, ConfirmPwdTb.Text, New TripleDESCryptoServiceProvider, 192, 64, 16384)
                ElseIf AlgCb.SelectedIndex = 3 Then
                    encrypted = Await CryptoClass.EncryptFile(file, destFile, ConfirmPwdTb.Text, New RC2CryptoServiceProvider, 128, 64, 16384)
                End If
            End If
            ' On success the source is deleted even when a separate destination was chosen, so
            ' only the encrypted copy remains.
            If encrypted Then
                IO.File.Delete(file)
                ' Delete must come first: the temporary file is moved onto the source path, which
                ' must no longer exist.
                If destFile.Equals(file & ".enctmp") Then
                    IO.File.Move(destFile, file)
                End If
                MessageBox.Show("Encryption successfully finished!", "EasyCrypt", MessageBoxButtons.OK, MessageBoxIcon.Information)
                EnableControls()
                ResetFormCompletely()
            Else
                MessageBox.Show("An error happened while encrypting the file!", "EasyCrypt", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' On failure any partial output, including a temporary file, is removed and the
                ' source is left in place; the form keeps its paths and settings so the user can
                ' retry.
                If IO.File.Exists(destFile) Then
                    IO.File.Delete(destFile)
                End If
                EnableControls()
                ActionBtn.Text = "Encrypt!"
            End If
        Else
            encrypting = False
            DisableControls()
            AddHandler CryptoClass.ProgressChanged, AddressOf ProgressChanged
            ' Same temporary-file scheme as encryption, with ".dectmp"; this happens when a
            ' decrypt source lacks the ".easycrypt" suffix.
            If destFile.Equals(file) Then
                destFile = destFile & ".dectmp"
            End If
            Dim decrypted As Boolean
            ' Same index table as encryption, so the arguments match only if the user selects the
            ' same algorithm and level used when encrypting, which is why the failure message asks
            ' about the level.
            If EncLvlCb.SelectedIndex = 0 Then
                If AlgCb.SelectedIndex = 0 Then
                    decrypted = Await CryptoClass.DecryptFile(file, destFile, ConfirmPwdTb.Text, New AesManaged, 256, 16, 4096)
                ElseIf AlgCb.SelectedIndex = 1 Then
                    decrypted = Await CryptoClass.DecryptFile(file, destFile, ConfirmPwdTb.Text, New AesManaged, 128, 16, 4096)
                ElseIf AlgCb.SelectedIndex = 2 Then
                    decrypted = Await CryptoClass.DecryptFile(file, destFile, ConfirmPwdTb.Text, New TripleDESCryptoServiceProvider, 192, 16, 4096)
                ElseIf AlgCb.SelectedIndex = 3 Then
                    decrypted = Await CryptoClass.DecryptFile(file, destFile, ConfirmPwdTb.Text, New RC2CryptoServiceProvider, 128, 16, 4096)
                End If
            ElseIf EncLvlCb.SelectedIndex = 1 Then
                If AlgCb.SelectedIndex = 0 Then
                    decrypted = Await CryptoClass.DecryptFile(file, destFile, ConfirmPwdTb.Text, New AesManaged, 256, 32, 8192)
                ElseIf AlgCb.SelectedIndex = 1 Then
                    decrypted = Await CryptoClass.DecryptFile(file, destFile, ConfirmPwdTb.Text, New AesManaged, 128, 32, 8192)
                ElseIf AlgCb.SelectedIndex = 2 Then
                    decrypted = Await CryptoClass.DecryptFile(file, destFile, ConfirmPwdTb.Text, New TripleDESCryptoServiceProvider, 192, 32, 8192)
                ElseIf AlgCb.SelectedIndex = 3 Then
                    decrypted = Await CryptoClass.DecryptFile(file, destFile, ConfirmPwdTb.Text, New RC2CryptoServiceProvider, 128, 32, 8192)
                End If
            ElseIf EncLvlCb.SelectedIndex = 2 Then
                If AlgCb.SelectedIndex = 0 Then
                    decrypted = Await CryptoClass.DecryptFile(file, destFile, ConfirmPwdTb.Text, New AesManaged, 256, 64, 16384)
                ElseIf AlgCb.SelectedIndex = 1 Then
                    decrypted = Await CryptoClass.DecryptFile(file, destFile, ConfirmPwdTb.Text, New AesManaged, 128, 64, 16384)
                ElseIf AlgCb.SelectedIndex = 2 Then
                    decrypted = Await CryptoClass.DecryptFile(file, destFile, ConfirmPwdTb.Text, New TripleDESCryptoServiceProvider, 192, 64, 16384)
                ElseIf AlgCb.SelectedIndex = 3 Then
                    decrypted = Await CryptoClass.DecryptFile(file, destFile, ConfirmPwdTb.Text, New RC2CryptoServiceProvider, 128, 64, 16384)
                End If
            End If
            If decrypted Then
                IO.File.Delete(file)
                If destFile.EndsWith(".dectmp") Then
                    ' Strips the 7-character ".dectmp" suffix, e.g. "C:\a.txt.dectmp" becomes
                    ' "C:\a.txt", the source path just deleted.
                    IO.File.Move(destFile, destFile.Remove((destFile.Length - 7), 7))
                End If
                MessageBox.Show("Decryption successfully finished!", "EasyCrypt", MessageBoxButtons.OK, MessageBoxIcon.Information)
                EnableControls()
                ResetFormCompletely()
            Else
                MessageBox.Show("An error happened while decrypting the file! Please check if you chose the right file, and that you entered the correct password, and that you also chose the right encryption level. ", "EasyCrypt", MessageBoxButtons.OK, MessageBoxIcon.Error)
                If IO.File.Exists(destFile) Then
                    IO.File.Delete(destFile)
                End If
                EnableControls()
                ActionBtn.Text = "Decrypt!"
            End If
        End If
        ' Runs after either branch, so each call to Core leaves no handler attached and progress
        ' events from a later run are not doubled.
        RemoveHandler CryptoClass.ProgressChanged, AddressOf ProgressChanged

    End Sub

End Class
