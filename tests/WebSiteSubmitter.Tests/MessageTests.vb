''' <summary>
''' Tests for browsing, adding, updating, deleting and clearing messages on frmMain. Click presses a
''' button under Answering and joins the texts of any boxes with line feeds, so "" means no box was
''' shown. Each test starts from a fresh copy of the data file, which holds one message with
''' MessageId 1.
''' </summary>
Public Class MessageTests

    Private Function Main() As frmMain
        Return ProgramForms.frmMain
    End Function

    Private Function Click(button As Button) As String
        Return String.Join(vbLf, Answering(Sub() button.PerformClick()))
    End Function

    <Fact>
    Sub Browse_FirstPreviousNextLast_WithTheirEdgeMessages()
        Ui.Start("INSERT INTO tblMessage (Subject, MessageBody) VALUES ('S2', 'B2'), ('S3', 'B3');")
        Assert.Equal("", Click(Main.btnForward))
        Assert.Equal("", Click(Main.btnForward))
        Assert.Equal("S2|B2", Main.txtSubject.Text & "|" & Main.txtMessageBody.Text)
        Assert.Equal("", Click(Main.btnLast))
        Assert.Equal("S3", Main.txtSubject.Text)
        ' btnLast on the last record and btnForward on the last record give two different texts,
        ' and btnFirst and btnPrevious on the first record differ in the same way.
        Assert.Equal("רשומה אחרונה: הינך ברשומה האחרונה", Click(Main.btnLast))
        Assert.Equal("רשומה אחרונה: הגעת לרשומה האחרונה", Click(Main.btnForward))
        Assert.Equal("", Click(Main.btnPrevious))
        Assert.Equal("S2", Main.txtSubject.Text)
        Assert.Equal("", Click(Main.btnFirst))
        Assert.Equal("רשומה ראשונה: הינך ברשומה הראשונה", Click(Main.btnFirst))
        Assert.Equal("רשומה ראשונה: הגעת לרשומה הראשונה", Click(Main.btnPrevious))
        ' Back at the shipped message, whose subject is read from the file rather than written
        ' out.
        Assert.Equal(CStr(Query("SELECT Subject FROM tblMessage WHERE MessageId = 1")), Main.txtSubject.Text)
    End Sub

    <Fact>
    Sub AddMessage_EmptySubjectOrBodyRefused_SaveAndUpdateStore()
        Ui.Start()
        Main.btnAddNewMessage.PerformClick()
        ' Save checks for both fields empty first, then for the subject alone, then for the body
        ' alone; after the three refusals the count is still 1.
        Assert.Equal("שגיאה: לא הוקלדו נתונים", Click(Main.btnSaveNewMessage))
        Main.txtMessageBody.Text = "Body"
        Assert.Equal("שגיאה: לא הוקלד נושא להודעה", Click(Main.btnSaveNewMessage))
        Main.txtSubject.Text = "Subject"
        Main.txtMessageBody.Text = ""
        Assert.Equal("שגיאה: לא הוקלד תוכן להודעה", Click(Main.btnSaveNewMessage))
        Assert.Equal(1L, Query("SELECT COUNT(*) FROM tblMessage"))

        Main.txtMessageBody.Text = "Body"
        Assert.Equal("שמירה: הודעה חדשה נשמרה בהצלחה", Click(Main.btnSaveNewMessage))
        ' The saved message gets MessageId 2, after the shipped one.
        Assert.Equal("Subject|Body", Query("SELECT Subject || '|' || MessageBody FROM tblMessage WHERE MessageId = 2"))

        ' Moves to the new message so that the update applies to MessageId 2.
        Click(Main.btnLast)
        Main.txtMessageBody.Text = "Edited"
        Main.txtSubject.Text = ""
        ' The update's empty-subject text differs from the save's.
        Assert.Equal("שגיאה: לא הוקלד נושא הודעה", Click(Main.btnUpdateMessage))
        Main.txtSubject.Text = "Edited"
        Assert.Equal("עדכון הודעה: ההודעה עודכנה בהצלחה", Click(Main.btnUpdateMessage))
        Assert.Equal("Edited|Edited", Query("SELECT Subject || '|' || MessageBody FROM tblMessage WHERE MessageId = 2"))
    End Sub

    <Fact>
    Sub DeleteMessage_TheShownOneGoes_TheOnlyOneIsRefused_ClearEmptiesTheForm()
        Ui.Start("INSERT INTO tblMessage (Subject, MessageBody) VALUES ('S2', 'B2');")
        ' Deleting removes the message being shown, here the shipped one, and the form moves on to
        ' S2.
        Assert.Equal("מחיקת הודעה: ההודעה נמחקה ממסד הנתונים בהצלחה", Click(Main.btnDeleteMessage))
        Assert.Equal("S2", Query("SELECT Subject FROM tblMessage"))
        Assert.Equal("S2", Main.txtSubject.Text)
        ' StartsWith is used because the refusal text goes on past this prefix.
        Assert.StartsWith("לא ניתן למחוק הודעה זו: זוהי ההודעה היחידה", Click(Main.btnDeleteMessage))
        Assert.Equal(1L, Query("SELECT COUNT(*) FROM tblMessage"))

        Main.btnClearForm.PerformClick()
        ' Clear empties the id, subject and body boxes.
        Assert.Equal("||", Main.txtMessageId.Text & "|" & Main.txtSubject.Text & "|" & Main.txtMessageBody.Text)
    End Sub
End Class
