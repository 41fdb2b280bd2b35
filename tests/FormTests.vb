Imports System.Reflection
Imports System.Threading

<Apartment(ApartmentState.STA)>
Public Class FormTests

    <Test>
    Public Sub MainFormStartsWithAes256AndLevel2()
        Using form As New MainForm()
            form.Show()
            Assert.AreEqual("AES-256", form.Controls("AlgCb").Text)
            Assert.AreEqual("Level 2 - Standard", form.Controls("EncLvlCb").Text)
        End Using
    End Sub

    <Test, Timeout(20000)>
    Public Sub SystemMenuAboutEntryShowsTheAboutDialog()
        Dim shown As Form = Nothing
        Using form As New MainForm(), timer As New Windows.Forms.Timer With {.Interval = 200}
            form.Show()
            AddHandler timer.Tick, Sub()
                                       shown = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = "About")
                                       If shown IsNot Nothing Then
                                           timer.Stop()
                                           CType(shown.Controls("OkBtn"), Button).PerformClick()
                                       End If
                                   End Sub
            timer.Start()
            Dim msg As Message = Message.Create(form.Handle, &H112, New IntPtr(1000), IntPtr.Zero)
            GetType(MainForm).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {msg})
        End Using
        Assert.IsNotNull(shown)
        Assert.AreEqual("Version 2.01, 22.02.2018", shown.Controls("VersionLbl").Text)
        Assert.IsFalse(shown.Visible)
    End Sub
End Class
