''' <summary>
''' Tests for the site grid and its edit boxes on frmMain. dtgSites is bound to a DataTable, which
''' Listed reads, so a search or save can be checked through the rows the grid holds. Choose moves
''' the current cell, which raises the grid's CellEnter and fills the edit boxes, as a user click
''' would. Sites(n) stores Site1 to SiteN in order, so row i holds Site(i+1) and AtarId i+1.
''' </summary>
Public Class SiteTests

    Private Function Main() As frmMain
        Return ProgramForms.frmMain
    End Function

    Private Function Listed() As DataTable
        Return CType(Main.dtgSites.DataSource, DataTable)
    End Function

    Private Sub Choose(row As Integer)
        Main.dtgSites.CurrentCell = Main.dtgSites.Rows(row).Cells(1)
    End Sub

    <Fact>
    Sub EnteringARow_ShowsItsFields()
        Ui.Start(Sites(2))
        Assert.Equal(2, Listed.Rows.Count)
        ' Row 1 is Site2, the second site inserted.
        Choose(1)
        Assert.Equal({"Site2", "http://site2.example/", "Kind2", "me2@mail.example", "user2", "pass2", "note2"},
                     {Main.txtAtarName.Text, Main.txtUrlAddress.Text, Main.txtSugAtar.Text, Main.txtEmail.Text, Main.txtUserName.Text, Main.txtPassWord.Text, Main.txtRemark.Text})
    End Sub

    <Fact>
    Sub Search_MatchesNameAddressOrCategoryAnywhere_AndShowAllBringsBackTheList()
        Ui.Start(Sites(3))
        ' Out of Site1 to Site3, each substring (inside the name, inside the address, and in the
        ' category) matches only Site2; for example "ite2" is not part of Site1 or Site3.
        For Each found In {"ite2", "site2.exa", "ind2"}
            Main.txtSearch.Text = found
            Assert.Equal("Site2", Assert.Single(Listed.Rows.Cast(Of DataRow)).Item("AtarName"))
        Next
        ' Ticking chkAll lists all three sites again while the search text stays.
        Main.chkAll.Checked = True
        Assert.Equal(3, Listed.Rows.Count)
    End Sub

    ''' <summary>
    ''' Leaves Remark untouched, so a site saved after FillIn has no remark typed in.
    ''' </summary>
    Private Sub FillIn(name As String)
        Main.txtAtarName.Text = name
        Main.txtUrlAddress.Text = "http://" & name & ".example/"
        Main.txtSugAtar.Text = "Kind"
        Main.txtEmail.Text = "me@mail.example"
        Main.txtUserName.Text = "user"
        Main.txtPassWord.Text = "pass"
    End Sub

    <Fact>
    Sub AddSite_EmptyFieldRefused_SavedSitesListed_CancelRestores()
        Ui.Start(Sites(1))
        Main.btnAddNewAtar.PerformClick()
        FillIn("New")
        ' One empty field is refused with the same text as when nothing is entered, and no row is
        ' added.
        Main.txtUserName.Text = ""
        Assert.Equal({"שגיאה: לא הוקלדו נתונים"}, Answering(Sub() Main.btnSaveNewAtar.PerformClick()))
        Assert.Equal(1L, Query("SELECT COUNT(*) FROM tblAtar"))

        ' Three in a row: the grid's CellEnter then fires while the third save still fills its table.
        For Each name In {"New", "Newer", "Newest"}
            ' The first pass needs no new click: the refused save left the form in add mode from
            ' the earlier click.
            If name <> "New" Then Main.btnAddNewAtar.PerformClick()
            FillIn(name)
            Answering(Sub() Main.btnSaveNewAtar.PerformClick())
        Next
        ' Saved sites are listed after the existing one in the order they were saved.
        Assert.Equal({"Site1", "New", "Newer", "Newest"}, Listed.Rows.Cast(Of DataRow).Select(Function(r) r.Item("AtarName")))
        ' The remark left empty is stored as an empty string, not as NULL.
        Assert.Equal("", Query("SELECT Remark FROM tblAtar WHERE AtarName = 'Newest'"))

        Main.btnAddNewAtar.PerformClick()
        ' While adding, the grid is disabled, so no row can be entered.
        Assert.False(Main.dtgSites.Enabled)
        Dim said = Answering(Sub() Main.btnBitulAddNewAtar.PerformClick())
        Assert.Equal({"ביטול פעולת שמירה: ביטול פעולת שמירת אתר חדש"}, said)
        Assert.True(Main.dtgSites.Enabled AndAlso Main.btnAddNewAtar.Enabled AndAlso Not Main.btnSaveNewAtar.Enabled)
        Assert.Equal(4, Listed.Rows.Count)
    End Sub

    <Fact>
    Sub UpdateSite_StoresTheEditAndFiltersToIt_EmptyFieldRefused()
        ' Ten sites, so that the search "Site1" below finds both Site1 and Site10.
        Ui.Start(Sites(10))
        Choose(1)
        Main.txtEmail.Text = ""
        Assert.Equal({"שגיאה: לא הוקלדו נתונים"}, Answering(Sub() Main.btnUpdate.PerformClick()))
        Main.txtEmail.Text = "other@mail.example"
        Main.txtAtarName.Text = "Renamed"
        Answering(Sub() Main.btnUpdate.PerformClick())
        Assert.Equal("Renamed|other@mail.example", Query("SELECT AtarName || '|' || Email FROM tblAtar WHERE AtarId = 2"))
        ' After the update, the grid is filtered down to the edited site.
        Assert.Equal("Renamed", Assert.Single(Listed.Rows.Cast(Of DataRow)).Item("AtarName"))

        ' Two found sites in a row, where the first update leaves the search text as it was.
        Main.txtSearch.Text = "Site1"
        ' Row 0 is Site1 and row 1 is Site10; the second update works only because the first kept
        ' both rows listed.
        For Each row In {0, 1}
            Choose(row)
            Main.txtEmail.Text = "new@mail.example"
            Answering(Sub() Main.btnUpdate.PerformClick())
        Next
        Assert.Equal("Site1|Site10", Query("SELECT group_concat(AtarName, '|') FROM tblAtar WHERE Email = 'new@mail.example'"))
    End Sub

    <Fact>
    Sub DeleteSite_NoKeeps_YesDeletes_LastOneRefused()
        Ui.Start(Sites(2))
        Main.txtSearch.Text = "Site2"
        ' Answering "No" keeps both rows, and the grid stays filtered to Site2.
        Answering(Sub() Main.btnDelete.PerformClick(), "No")
        Assert.Equal(2L, Query("SELECT COUNT(*) FROM tblAtar"))
        Assert.Equal("Site2", Assert.Single(Listed.Rows.Cast(Of DataRow)).Item("AtarName"))
        Dim said = Answering(Sub() Main.btnDelete.PerformClick(), "Yes")
        ' Last is used because the confirmation box comes before the success box.
        Assert.Equal("מחיקה: המחיקה בוצעה בהצלחה", said.Last())
        Assert.Equal("Site1", Query("SELECT AtarName FROM tblAtar"))
        said = Answering(Sub() Main.btnDelete.PerformClick())
        ' The only remaining site is refused with a single box, with no confirmation first.
        Assert.StartsWith("שגיאה: לא ניתן לבצע מחיקה זו", Assert.Single(said))
        Assert.Equal(1L, Query("SELECT COUNT(*) FROM tblAtar"))
    End Sub

    <Fact>
    Sub SessionLog_NamesTheSavedAndDeletedSiteAndTheSavedMessage()
        Ui.Start(Sites(1))
        Main.btnAddNewAtar.PerformClick()
        FillIn("New")
        Answering(Sub() Main.btnSaveNewAtar.PerformClick())
        ' Row 1 is the site just saved, which is then deleted and should be named in the log.
        Choose(1)
        Answering(Sub() Main.btnDelete.PerformClick(), "Yes")
        Main.btnAddNewMessage.PerformClick()
        Main.txtSubject.Text = "Subject"
        Main.txtMessageBody.Text = "Body"
        Answering(Sub() Main.btnSaveNewMessage.PerformClick())
        ' Peilut is private, so the session log is read by reflection.
        Dim log = GetType(frmMain).GetField("Peilut", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Main)
        Assert.Contains("שמר אתר חדש New | http://New.example/", log)
        Assert.Contains("מחק אתר קיים New | http://New.example/", log)
        Assert.Contains("שמר הודעה חדשה בנושא Subject | ", log)
    End Sub

    <Fact>
    Sub ShowPassword_TogglesTheMask()
        Ui.Start(Sites(1))
        Main.chkSisma.Checked = True
        ' A PasswordChar of zero shows the text unmasked; clearing the check restores "*".
        Assert.Equal(ChrW(0), Main.txtPassWord.PasswordChar)
        Main.chkSisma.Checked = False
        Assert.Equal("*"c, Main.txtPassWord.PasswordChar)
    End Sub

    <Fact>
    Sub CopyButtons_PutTheirBoxOnTheClipboard()
        Ui.Start(Sites(1))
        ' Each box's text is read when the array is built, before any button is pressed.
        For Each pair In {(Main.btnEmailCopy, Main.txtEmail.Text), (Main.btnUserNameCopy, Main.txtUserName.Text), (Main.btnPassWordCopy, Main.txtPassWord.Text),
                          (Main.btnSubjectCopy, Main.txtSubject.Text), (Main.btnMessageCopy, Main.txtMessageBody.Text)}
            pair.Item1.PerformClick()
            Assert.Equal(pair.Item2, Clipboard.GetText())
        Next

        ' Empty boxes, as after add new site and clear form, leave the clipboard empty.
        Main.btnAddNewAtar.PerformClick()
        Main.btnClearForm.PerformClick()
        For Each button In {Main.btnEmailCopy, Main.btnUserNameCopy, Main.btnPassWordCopy, Main.btnSubjectCopy, Main.btnMessageCopy}
            button.PerformClick()
            Assert.Equal("", Clipboard.GetText())
        Next
    End Sub

    <Fact>
    Sub ShowInBrowser_HandsTheSiteAddressToTheBrowser()
        Ui.Start(Sites(1))
        ' The address goes through the Process stub to xdg-open, which hands it to the recording
        ' script named in $BROWSER.
        Dim record = RecordingBrowser()
        Main.btnHatzegUrlBrowser.PerformClick()
        Assert.Equal("http://site1.example/", Opened(record, 10))
    End Sub
End Class
