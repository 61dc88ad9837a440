Imports AutoFilePlus
Imports Microsoft.VisualBasic.Compatibility

Public Class PasswordTests
    ' The start-up prompt, shown as MainForm_Load shows it, hands what is typed to currPW.
    <Fact>
    Public Sub PasswordPromptHandsTheTypedPasswordToCurrPW()
        Dim f As MainForm = Ui.Main()
        Ui.Run(Sub()
                   currPW = ""
                   Modal.Drive(Of frmPassword)(Sub() VB6.ShowForm(Global.AutoFilePlus.My.MyProject.Forms.frmPassword, 1, f),
                                               Sub(p)
                                                   Assert.True(p.cmdOK.Bottom <= p.ClientSize.Height, "OK cut off")
                                                   p.txtPassword.Text = "s3cret"
                                                   p.cmdOK.PerformClick()
                                               End Sub)
                   Assert.Equal("s3cret", currPW)
               End Sub)
    End Sub

    ' Edit > Change Password: two new boxes that differ and a wrong old password are refused; the
    ' new one is stored as the pref the next start reads, and is the old one from then on.
    <Fact>
    Public Sub ChangePasswordChecksTheOldOneAndStoresTheNew()
        Dim f As MainForm = Ui.Main()
        Ui.Run(Sub()
                   Change(f, "", "pw1", "pw2")
                   Assert.Equal("", get_pref("AutoFilePrefs", "password"))
                   Change(f, "", "pw1", "pw1")
                   Assert.Equal("pw1", get_pref("AutoFilePrefs", "password"))
                   Change(f, "", "x", "x")
                   Assert.Equal("pw1", get_pref("AutoFilePrefs", "password"))
                   Change(f, "pw1", "", "")
                   Assert.Equal("", get_pref("AutoFilePrefs", "password"))
               End Sub)
    End Sub

    Private Sub Change(ByVal f As MainForm, ByVal old As String, ByVal new1 As String, ByVal new2 As String)
        Modal.Drive(Of frmSetPassword)(Sub() f.mnuPassword.PerformClick(),
                                       Sub(p)
                                           p.txtCurrPW.Text = old
                                           p.txtNewPW(0).Text = new1
                                           p.txtNewPW(1).Text = new2
                                           p.cmdPasswordOK.PerformClick()
                                       End Sub)
    End Sub
End Class
