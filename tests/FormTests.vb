Imports System.Reflection
Imports System.Security.Cryptography
Imports System.Threading

''' <summary>
''' WinForms forms and controls need a single-threaded apartment thread.
''' </summary>
<Apartment(ApartmentState.STA)>
Public Class FormTests

    <Test>
    Public Sub MainFormStartsWithAes256AndLevel2()
        Using form As New MainForm()
            form.Show()
            ' Controls are found by their Name, so renaming a control in the designer breaks this
            ' lookup.
            Assert.AreEqual("AES-256", form.Controls("AlgCb").Text)
            Assert.AreEqual("Level 2 - Standard", form.Controls("EncLvlCb").Text)
        End Using
    End Sub

    <Test, Timeout(20000)>
    Public Sub SystemMenuAboutEntryShowsTheAboutDialog()
        Dim shown As Form = Nothing
        Using form As New MainForm(), timer As New Windows.Forms.Timer With {.Interval = 200}
            form.Show()
            ' Ticks fire only while a message loop runs on this thread, so the test relies on one
            ' running while the About form is open.
            AddHandler timer.Tick, Sub()
                                       shown = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = "About")
                                       If shown IsNot Nothing Then
                                           timer.Stop()
                                           CType(shown.Controls("OkBtn"), Button).PerformClick()
                                       End If
                                   End Sub
            timer.Start()
            ' &H112 is WM_SYSCOMMAND, which carries a menu command id in wParam.
            Dim msg As Message = Message.Create(form.Handle, &H112, New IntPtr(1000), IntPtr.Zero)
            ' WndProc is protected, so reflection calls it directly with the built message.
            GetType(MainForm).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {msg})
        End Using
        Assert.IsNotNull(shown)
        Assert.AreEqual("Version 2.01, 22.02.2018", shown.Controls("VersionLbl").Text)
        ' After OkBtn is clicked, the About form must no longer be visible.
        Assert.IsFalse(shown.Visible)
    End Sub

    <Test, Timeout(30000)>
    Public Sub EncryptingAFileOntoItselfLeavesItEncrypted()
        ' GetTempFileName creates an empty file, which is then overwritten with known text.
        Dim file As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(file, "plain text")
        Using form As New MainForm(), timer As New Windows.Forms.Timer With {.Interval = 200}
            form.Show()
            ' The private file and destFile fields are set by reflection, so no file dialog is
            ' needed.
            GetType(MainForm).GetField("file", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(form, file)
            GetType(MainForm).GetField("destFile", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(form, file)
            form.Controls("FileTb").Text = file
            form.Controls("DestFileTb").Text = file
            form.Controls("PwdTb").Text = "secret"
            form.Controls("ConfirmPwdTb").Text = "secret"
            ' Each tick closes every open form other than the main one.
            AddHandler timer.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot form).ToList().ForEach(Sub(f) f.Close())
            timer.Start()
            CType(form.Controls("ActionBtn"), Button).PerformClick()
            ' The test treats a disabled form as busy; pumping messages lets the background work
            ' and its UI updates finish.
            While Not form.Enabled
                Application.DoEvents()
                Thread.Sleep(10)
            End While
        End Using
        ' AES-256 with salt size 32 and 8192 iterations is what the form's default selection must
        ' have used for this decryption to succeed.
        Assert.IsTrue(CryptoClass.DecryptFile(file, file & ".out", "secret", New AesManaged, 256, 32, 8192).Result)
        Assert.AreEqual("plain text", IO.File.ReadAllText(file & ".out"))
        IO.File.Delete(file)
        IO.File.Delete(file & ".out")
    End Sub
End Class
