Public Class LoginTests

    <Fact>
    Sub WithoutStoredPassword_StartOpensMainWithFirstMessage()
        Ui.Start()
        Dim main = ProgramForms.frmMain
        Assert.True(main.Visible)
        Assert.Equal(CStr(Query("SELECT Subject FROM tblMessage")), main.txtSubject.Text)
    End Sub

    <Fact>
    Sub StoredPassword_WrongIsRefused_RightByEnterOpensMain()
        Ui.Start("INSERT INTO tblUser (PasValid) VALUES ('secret');")
        Dim login = ProgramForms.frmSismatKnisa
        login.txtNewSisma.Text = "guess"
        Dim said = Answering(Sub() login.btnSaveNewSisma.PerformClick())
        Assert.Equal({"שגיאה: סיסמא שגויה. נסה שוב"}, said)
        Assert.Equal("", login.txtNewSisma.Text)
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is frmMain)

        login.txtNewSisma.Text = "secret"
        Raise(login.txtNewSisma, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
        Assert.True(login.IsDisposed)
        Assert.True(ProgramForms.frmMain.Visible)
    End Sub
End Class
