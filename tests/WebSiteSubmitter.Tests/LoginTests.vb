''' <summary>
''' Tests for start-up with and without a stored password, and for changing it. A row in
''' tblUser.PasValid makes Ui.Start stop at frmSismatKnisa; without one, frmMain opens directly.
''' SetPassword drives frmSismaUpdate from inside the loop that frmMain's button opens, and returns
''' the shown password followed by the texts of the message boxes.
''' </summary>
Public Class LoginTests

    <Fact>
    Sub WithoutStoredPassword_StartOpensMainWithFirstMessage()
        Ui.Start()
        Dim main = ProgramForms.frmMain
        Assert.True(main.Visible)
        ' With no ORDER BY, the query's first row is taken as the message that frmMain shows
        ' first.
        Assert.Equal(CStr(Query("SELECT Subject FROM tblMessage")), main.txtSubject.Text)
    End Sub

    <Fact>
    Sub StoredPassword_WrongIsRefused_RightByEnterOpensMain()
        Ui.Start("INSERT INTO tblUser (PasValid) VALUES ('secret');")
        Dim login = ProgramForms.frmSismatKnisa
        login.txtNewSisma.Text = "guess"
        Dim said = Answering(Sub() login.btnSaveNewSisma.PerformClick())
        ' A wrong password gives exactly one error box, empties the box, and opens no frmMain.
        Assert.Equal({"שגיאה: סיסמא שגויה. נסה שוב"}, said)
        Assert.Equal("", login.txtNewSisma.Text)
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is frmMain)

        login.txtNewSisma.Text = "secret"
        ' Enter in the password box is sent as a key press, and the form is expected to dispose
        ' itself and open frmMain.
        Raise(login.txtNewSisma, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
        Assert.True(login.IsDisposed)
        Assert.True(ProgramForms.frmMain.Visible)
    End Sub

    ' Opens frmSismaUpdate from frmMain and tries each password in turn; returns the shown current
    ' password and what the message boxes said.
    Private Function SetPassword(ParamArray tries() As String) As List(Of String)
        Dim shown = ""
        Dim said = Answering(
            Sub()
                ' Scheduled before the click, because the click does not return until the dialog
                ' closes; the tick then runs inside the dialog's loop.
                Later(Sub()
                          Dim dialog = ProgramForms.frmSismaUpdate
                          shown = dialog.lblSismaCurrent.Text
                          For Each password In tries
                              dialog.txtNewSisma.Text = password
                              dialog.btnSaveNewSisma.PerformClick()
                          Next
                      End Sub)
                ProgramForms.frmMain.btnSismatKnisa.PerformClick()
            End Sub)
        said.Insert(0, shown)
        Return said
    End Function

    <Fact>
    Sub PasswordUpdate_RefusesEmptyAnd1234_StoresThenChanges_LoginTakesOnlyTheNewOne()
        Ui.Start()
        ' With no stored password the dialog shows "1234" as current; the empty entry and "1234"
        ' are each refused before "first" is saved.
        Assert.Equal({"1234", "שגיאה: לא הוקלדה סיסמא", "סיסמא לא אפשרית: לא ניתן להגדיר סיסמא זו. נא הקלד סיסמא שונה", "שמירה: שמירת הסיסמא החדשה בוצעה בהצלחה"},
                     SetPassword("", "1234", "first"))
        Assert.Equal({"first", "שמירה: שמירת הסיסמא החדשה בוצעה בהצלחה"}, SetPassword("second"))
        ' After two saves there is still only one row, so a change replaces the stored password
        ' rather than adding a second one.
        Assert.Equal(1L, Query("SELECT COUNT(*) FROM tblUser"))

        ' Dropped so that a successful login creates a new frmMain, whose Visible is then checked.
        ProgramForms.frmMain = Nothing
        ProgramForms.frmSismatKnisa.Show()
        Dim login = ProgramForms.frmSismatKnisa
        login.txtNewSisma.Text = "first"
        ' The old password is refused with a single box.
        Assert.Single(Answering(Sub() login.btnSaveNewSisma.PerformClick()))
        login.txtNewSisma.Text = "second"
        login.btnSaveNewSisma.PerformClick()
        Assert.True(ProgramForms.frmMain.Visible)
    End Sub
End Class
