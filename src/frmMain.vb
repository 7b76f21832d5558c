' Keeps a list of sites with their login details and a list of reusable messages in an OLE DB
' database, and lets the user browse, search, copy and edit both. One shared connection is opened
' and closed around each query: ds holds whichever site table the grid is bound to, dsUC holds the
' one selected site, and dsM holds the messages, with incDecM as the cursor. Entering a grid row
' stores its AtarId and loads that site into the text boxes. Many handlers reload the grid by
' changing txtSearch, which raises txtSearch_TextChanged. A timer rotates ads read from a remote
' text file at startup, Peilut collects a text log of user actions, and on closing that log may be
' posted through a web contact form before the process ends.
Imports System.Data.OleDb
Imports System.Net
Imports System.IO

Public Class frmMain
    ''' <summary>
    ''' Shared by every query in the form. Most methods open and close it themselves, and Open on an
    ''' already open connection throws, which is why HatezgPirteyAtar checks the state first.
    ''' </summary>
    Dim con As New OleDbConnection
    ''' <summary>
    ''' Holds the grid's table under a name that depends on the last query (OutMail, Hakol,
    ''' SearchResult, AfterShmira). ds.Clear empties every table in it, including the bound one.
    ''' </summary>
    Dim ds As New DataSet
    Dim da As New OleDbDataAdapter
    Dim sql As String
    Dim incDec As Integer
    ''' <summary>
    ''' Row count of the table last loaded into ds. btnDelete_Click relies on it to refuse deleting
    ''' the only remaining site.
    ''' </summary>
    Dim MaxRows As Integer
    Dim cmd As OleDbCommand

    Dim dsUC As New DataSet
    Dim daUC As New OleDbDataAdapter
    Dim sqlUC As String
    Dim incDecUC As Integer
    Dim MaxRowsUC As Integer

    ''' <summary>
    ''' Message rows from tblMessage. incDecM is the index of the message on screen, and -1 means
    ''' the first row is shown straight after a load or save without any navigation yet. MaxRowsM is
    ''' the row count.
    ''' </summary>
    Dim dsM As New DataSet
    Dim daM As New OleDbDataAdapter
    Dim sqlM As String
    Dim incDecM As Integer
    Dim MaxRowsM As Integer

    Dim dsDM As New DataSet
    Dim daDM As New OleDbDataAdapter
    Dim sqlDM As String
    Dim incDecDM As Integer
    Dim MaxRowsDM As Integer

    Dim DemoActive As Boolean
    Dim HodaatDemo As String
    ''' <summary>
    ''' AtarId of the grid row last entered. It is filled by dtgSites_CellEnter and used in the
    ''' WHERE clauses of the select, update and delete of a single site.
    ''' </summary>
    Dim AtarIdUserChoose As Long

    Dim currentversion As String = Application.ProductVersion

    ''' <summary>
    ''' Offset into lstAdsInSoftware. The ad shown is made of the items at AdsMone+1, +2 and +3.
    ''' </summary>
    Dim AdsMone As Integer
    ''' <summary>
    ''' Running log of user actions, one line per action. It is sent with the usage report on
    ''' closing.
    ''' </summary>
    Dim Peilut As String = ""

    Dim SachDayarim As Integer
    ''' <summary>
    ''' Row count of tblAtar as set by KamutPeulot, or 0 when that query fails.
    ''' </summary>
    Dim SachPeulot As Integer

    Dim AdsFileImported As String
    Dim AdTitle As String
    Dim AdUrl As String
    Dim AdPic As String
    Dim Ran As New Random


    ''' <summary>
    ''' Stamps the end time, shows the closing label and stops the timer so no ad refresh runs
    ''' during shutdown. Then it tries the web report and shows a goodbye message.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Peilut &= "סיום: " & Now() & vbCrLf
        Peilut &= "************************************"

        lblSyum.Visible = True
        lblSyum.BringToFront()
        tmrNow.Enabled = False

        ' Any failure in the web report, including the connection Open inside KamutPeulot, is
        ' swallowed so the goodbye message and End still run.
        Try
            Call CalranixContactTab()
        Catch ex As Exception

        End Try

        Dim str As String
        str = ""
        str &= "תודה שהשתמשתם בתוכנה לקידום אתרים חינם" & vbCrLf
        str &= "אנא ספרו גם לאחרים" & vbCrLf
        str &= vbCrLf
        str &= "עולם הדוגמאות" & vbCrLf
        str &= "https://www.submitter-site.example/websubmitter" & vbCrLf
        str &= "info@submitter-site.example" & vbCrLf

        ' After this box closes, End stops the whole process at once, so the close can't be
        ' cancelled and any other open forms go with it.
        MsgBox(str, MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.MsgBoxRtlReading, "יציאה")

        End
    End Sub

    ''' <summary>
    ''' Shows the hidden browser and loads the contact page. ShelachToSql then fills that page's
    ''' fields, so the page must be fully loaded first.
    ''' </summary>
    Private Sub CalranixContactTab()
        wbrContact.Visible = True
        wbrContact.Navigate("https://www.submitter-site.example/contact/?tid=WEBSUBMITTER")

        ' Navigate returns before the page loads. DoEvents keeps the message loop pumping so the
        ' load can finish; without this wait, GetElementById would run on an empty document.
        While wbrContact.ReadyState <> WebBrowserReadyState.Complete
            Application.DoEvents()
        End While
        Call ShelachToSql()
        wbrContact.Visible = False

    End Sub

    ''' <summary>
    ''' Reads the version and the current culture name, counts the sites, and posts a summary
    ''' through the loaded contact form only when the site count is a multiple of five.
    ''' </summary>
    Private Sub ShelachToSql()

        Me.Cursor = Cursors.WaitCursor

        Dim grsa As String = Application.ProductVersion
        Dim Medina As String

        ' Gives a culture name such as "he-IL".
        Medina = System.Globalization.CultureInfo.CurrentCulture.ToString

        Call KamutPeulot()

        ' Continues only when the count divides by five. With 10 sites, 10/5 = 2 equals Int(2), so
        ' the form is sent. With 7 sites, 1.4 differs from 1, so it exits. With 0, including a
        ' failed count, 0 equals 0 and the form is sent.
        If SachPeulot / 5 <> Int(SachPeulot / 5) Then
            Exit Sub
        End If

        Dim StrSub As String
        StrSub = "תוכנה - קידום אתרים" & vbCrLf
        StrSub &= "גירסה= " & grsa & vbCrLf
        StrSub &= "סוג  = חינם" & vbCrLf
        StrSub &= "מדינה= " & Medina & vbCrLf
        StrSub &= "כמות אתרים= " & SachPeulot & vbCrLf
        StrSub &= "סיכום: " & Peilut

        ' The four fields are found by element id. If any is missing, GetElementById returns
        ' Nothing, SetAttribute throws, and the catch ends the attempt without submitting.
        Try
            wbrContact.Document.GetElementById("your-name").SetAttribute("value", "קידום אתרים פעילה")
            wbrContact.Document.GetElementById("your-email").SetAttribute("value", "sender@submitter-site.example")
            wbrContact.Document.GetElementById("your-subject").SetAttribute("value", "קידום אתרים פעילה")
            wbrContact.Document.GetElementById("your-message").SetAttribute("value", StrSub)
            ' Blocks the UI thread for one second between filling the fields and submitting.
            System.Threading.Thread.Sleep(1000)
            ' Navigation has to be allowed for the form's submit to load its response page.
            wbrContact.AllowNavigation = True
            wbrContact.Document.Forms(0).InvokeMember("submit")

        Catch ex As Exception

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Counts every row of tblAtar into SachPeulot and sets it to 0 if the query fails. con.Open is
    ''' outside the Try, so an open failure reaches the caller. ds.Clear also empties the grid's
    ''' bound table.
    ''' </summary>
    Private Sub KamutPeulot()
        con.Open()
        Try
            ds.Clear()
            sql = "SELECT * FROM tblAtar"
            da = New OleDbDataAdapter(sql, con)
            da.Fill(ds, "KamutMesimot")
            MaxRows = ds.Tables("KamutMesimot").Rows.Count
            SachPeulot = MaxRows
        Catch ex As Exception
            SachPeulot = 0
        End Try
        con.Close()
    End Sub

    ''' <summary>
    ''' Startup hides the entry form, binds the grid to all sites, and shows the first message. It
    ''' also sets up the hidden ad list and starts the action log.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        frmSismatKnisa.Visible = False

        ' The connection string is DbProvider and DbSource joined together.
        con.ConnectionString = DbProvider & DbSource
        con.Open()
        ds.Clear()
        sql = "SELECT tblAtar.AtarId, tblAtar.AtarName, tblAtar.UrlAddress, tblAtar.SugAtar, tblAtar.Email, tblAtar.UserName, tblAtar.Sisma, tblAtar.Remark FROM tblAtar"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "OutMail")
        dtgSites.DataSource = ds.Tables("OutMail")
        Call SadotTavla()
        MaxRows = ds.Tables("OutMail").Rows.Count

        dsM.Clear()
        sqlM = "SELECT * FROM tblMessage"
        daM = New OleDbDataAdapter(sqlM, con)
        daM.Fill(dsM, "Messages")

        ' tblMessage must hold at least one row, or Rows(0) throws here. btnDeleteMessage_Click
        ' refuses to delete the last message for this reason.
        txtMessageId.Text = dsM.Tables("Messages").Rows(0).Item(0)
        txtSubject.Text = dsM.Tables("Messages").Rows(0).Item(1)
        txtMessageBody.Text = dsM.Tables("Messages").Rows(0).Item(2)

        MaxRowsM = dsM.Tables("Messages").Rows.Count
        ' -1 marks the first row as shown but not navigated to. From here, Forward moves to index
        ' 0, so the first press shows that same row again.
        incDecM = -1

        con.Close()

        lblVersion.Text = currentversion

        ' The list box is shrunk to one pixel. It serves as hidden storage for the downloaded ad
        ' lines, not as a visible list.
        With lstAdsInSoftware
            .Width = 1
            .Height = 1
            .Location = New Point(20, 20)
        End With
        lstAdsInSoftware.Items.Clear()
        AdsMone = -2

        lblAdTitle.Text = ""
        lblAdClickHere.Text = ""

        Call Pirsomot()

        Peilut &= vbCrLf
        Peilut &= "התחלה: " & Now() & vbCrLf

    End Sub

    ''' <summary>
    ''' Puts "None" at index 0 and then appends every line of the remote ad file. Because of that
    ''' placeholder, the ad triples of title, address and picture start at index 1.
    ''' </summary>
    Private Sub LoadAdsInSoftware()
        Dim str As String
        str = "None"

        lstAdsInSoftware.Items.Add(str)

        Try
            Dim req As HttpWebRequest
            Dim resp As HttpWebResponse
            req = HttpWebRequest.Create(AdsFileImported)
            resp = req.GetResponse()

            Using sr As StreamReader = New StreamReader(resp.GetResponseStream())
                ' Peek returns -1 at the end of the stream, so each line is read exactly once.
                Do While sr.Peek() >= 0
                    str = sr.ReadLine()
                    lstAdsInSoftware.Items.Add(str)
                Loop
            End Using
        Catch ex As Exception
            tmrNow.Enabled = False
            lblTime.Visible = False
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Styles the grid by column position. It relies on the column order AtarId, AtarName,
    ''' UrlAddress, SugAtar, Email, UserName, Sisma, Remark used by every grid query. It must run
    ''' after each DataSource change, because rebinding regenerates the columns. Only columns 1 to 3
    ''' are visible; the login fields appear in the text boxes instead.
    ''' </summary>
    Private Sub SadotTavla()
        With dtgSites
            .Columns(0).HeaderText = "קוד"
            .Columns(0).Width = .Columns(0).MinimumWidth
            .Columns(0).Visible = False
            .Columns(0).ReadOnly = True

            .Columns(1).HeaderText = "שם אתר"
            .Columns(1).Width = 180
            .Columns(1).ReadOnly = False

            .Columns(2).HeaderText = "כתובת אתר"
            .Columns(2).Width = 175
            .Columns(2).ReadOnly = False

            .Columns(3).HeaderText = "סוג אתר"
            .Columns(3).Width = 150
            .Columns(3).ReadOnly = False

            .Columns(4).HeaderText = "אי-מייל"
            .Columns(4).Width = .Columns(4).MinimumWidth
            .Columns(4).Visible = False
            .Columns(4).ReadOnly = False

            .Columns(5).HeaderText = "שם משתמש"
            .Columns(5).Width = .Columns(5).MinimumWidth
            .Columns(5).ReadOnly = False
            .Columns(5).Visible = False

            .Columns(6).HeaderText = "סיסמא"
            .Columns(6).Width = .Columns(6).MinimumWidth
            .Columns(6).ReadOnly = False
            .Columns(6).Visible = False

            .Columns(7).HeaderText = "הערות"
            .Columns(7).Width = .Columns(7).MinimumWidth
            .Columns(7).ReadOnly = False
            .Columns(7).Visible = False

        End With
    End Sub

    ''' <summary>
    ''' Also fires when the grid is rebound. Column 0 holds the hidden AtarId, whose text is
    ''' converted to Long when stored.
    ''' </summary>
    Private Sub dtgSites_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgSites.CellEnter
        Dim curRow As Integer
        curRow = dtgSites.CurrentRow.Index

        AtarIdUserChoose = dtgSites.Item(0, curRow).Value.ToString()
        Call HatezgPirteyAtar()
    End Sub

    ''' <summary>
    ''' Loads the single tblAtar row for AtarIdUserChoose and copies its columns 1 to 7 into the
    ''' text boxes. Rows(0) throws if no row has that id.
    ''' </summary>
    Private Sub HatezgPirteyAtar()
        ' Rebinding the grid can raise CellEnter while the caller still holds the connection open,
        ' hence the state check. Only a connection opened here is closed at the end.
        Dim opened As Boolean = con.State = ConnectionState.Closed
        If opened Then con.Open()
        dsUC.Clear()

        sqlUC = "SELECT tblAtar.AtarId, tblAtar.AtarName, tblAtar.UrlAddress, tblAtar.SugAtar, tblAtar.Email, tblAtar.UserName, tblAtar.Sisma, tblAtar.Remark FROM tblAtar WHERE AtarId = " & AtarIdUserChoose

        daUC = New OleDbDataAdapter(sqlUC, con)
        daUC.Fill(dsUC, "AtarChoose")

        txtAtarName.Text = dsUC.Tables("AtarChoose").Rows(0).Item(1)
        txtUrlAddress.Text = dsUC.Tables("AtarChoose").Rows(0).Item(2)
        txtSugAtar.Text = dsUC.Tables("AtarChoose").Rows(0).Item(3)
        txtEmail.Text = dsUC.Tables("AtarChoose").Rows(0).Item(4)
        txtUserName.Text = dsUC.Tables("AtarChoose").Rows(0).Item(5)
        txtPassWord.Text = dsUC.Tables("AtarChoose").Rows(0).Item(6)
        txtRemark.Text = dsUC.Tables("AtarChoose").Rows(0).Item(7)

        MaxRowsUC = dsUC.Tables("AtarChoose").Rows.Count

        incDecUC = 0
        If opened Then con.Close()
    End Sub

    ''' <summary>
    ''' Shows or masks the password. The empty string converts to the null character, which turns
    ''' masking off.
    ''' </summary>
    Private Sub chkSisma_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSisma.CheckedChanged
        If chkSisma.CheckState = CheckState.Checked Then
            txtPassWord.PasswordChar = ""
        Else
            txtPassWord.PasswordChar = "*"
        End If
    End Sub

    ''' <summary>
    ''' Clipboard.Clear runs first, so an empty box leaves the clipboard empty rather than holding
    ''' older text. The check is needed because SetText rejects an empty string.
    ''' </summary>
    Private Sub btnEmailCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmailCopy.Click
        txtEmail.SelectAll()
        Clipboard.Clear()
        If txtEmail.SelectedText <> "" Then Clipboard.SetText(txtEmail.SelectedText)
    End Sub

    Private Sub btnUserNameCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserNameCopy.Click
        txtUserName.SelectAll()
        Clipboard.Clear()
        If txtUserName.SelectedText <> "" Then Clipboard.SetText(txtUserName.SelectedText)
    End Sub

    Private Sub btnPassWordCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPassWordCopy.Click
        txtPassWord.SelectAll()
        Clipboard.Clear()
        If txtPassWord.SelectedText <> "" Then Clipboard.SetText(txtPassWord.SelectedText)
    End Sub

    ''' <summary>
    ''' Loads all sites, then replaces the grid's rows with those whose name, address or type
    ''' contains the typed text. Typing "shop" binds "%shop%" three times. Empty text gives "%%",
    ''' which matches every row where one of these columns isn't null.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        Call KolHanetunim()
        con.Open()
        ds.Clear()
        sql = "SELECT tblAtar.AtarId, tblAtar.AtarName, tblAtar.UrlAddress, tblAtar.SugAtar, tblAtar.Email, tblAtar.UserName, tblAtar.Sisma, tblAtar.Remark FROM tblAtar WHERE (tblAtar.AtarName LIKE ?) OR (tblAtar.UrlAddress LIKE ?) OR (tblAtar.SugAtar LIKE ?) "
        da = New OleDbDataAdapter(sql, con)
        ' OLE DB binds ? placeholders by position and ignores the names, so these three calls must
        ' stay in the order of the placeholders.
        da.SelectCommand.Parameters.AddWithValue("@AtarName", "%" & txtSearch.Text & "%")
        da.SelectCommand.Parameters.AddWithValue("@UrlAddress", "%" & txtSearch.Text & "%")
        da.SelectCommand.Parameters.AddWithValue("@SugAtar", "%" & txtSearch.Text & "%")
        da.Fill(ds, "SearchResult")
        dtgSites.DataSource = ds.Tables("SearchResult")
        Call SadotTavla()

        MaxRows = ds.Tables("SearchResult").Rows.Count
        con.Close()

    End Sub

    ''' <summary>
    ''' Reloads every site into the grid under the table name Hakol and restyles the columns.
    ''' </summary>
    Private Sub KolHanetunim()
        con.Open()
        ds.Clear()
        sql = "SELECT tblAtar.AtarId, tblAtar.AtarName, tblAtar.UrlAddress, tblAtar.SugAtar, tblAtar.Email, tblAtar.UserName, tblAtar.Sisma, tblAtar.Remark FROM tblAtar"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "Hakol")
        dtgSites.DataSource = ds.Tables("Hakol")
        Call SadotTavla()
        MaxRows = ds.Tables("Hakol").Rows.Count
        con.Close()
    End Sub

    ''' <summary>
    ''' Clears the detail boxes for a new entry. It disables the grid and the other edit buttons so
    ''' CellEnter can't refill the boxes meanwhile; only save or cancel enable them again.
    ''' </summary>
    Private Sub btnAddNewAtar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewAtar.Click
        txtPassWord.Text = ""
        txtAtarName.Text = ""
        txtEmail.Text = ""
        txtSugAtar.Text = ""
        txtUrlAddress.Text = ""
        txtUserName.Text = ""
        txtRemark.Text = ""

        btnAddNewAtar.Enabled = False
        btnDelete.Enabled = False
        btnUpdate.Enabled = False
        dtgSites.Enabled = False
        btnSaveNewAtar.Enabled = True
        btnBitulAddNewAtar.Visible = True
        txtAtarName.Focus()
    End Sub

    ''' <summary>
    ''' Requires every field except the remark. It then adds a row through a command builder, logs
    ''' the action, reloads the full grid, and finally ticks chkAll.
    ''' </summary>
    Private Sub btnSaveNewAtar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNewAtar.Click

        If String.IsNullOrEmpty(txtAtarName.Text) Or String.IsNullOrEmpty(txtEmail.Text) Or String.IsNullOrEmpty(txtPassWord.Text) Or String.IsNullOrEmpty(txtSugAtar.Text) Or String.IsNullOrEmpty(txtUrlAddress.Text) Or String.IsNullOrEmpty(txtUserName.Text) Then
            MsgBox("לא הוקלדו נתונים", MsgBoxStyle.Critical, "שגיאה")
            Exit Sub
        End If

        con.Open()
        ds.Clear()
        ' This select leaves out AtarId, so the generated INSERT doesn't set it. That shifts
        ' NewRow's indices 0 to 6 down by one from the grid's column positions.
        sql = "SELECT tblAtar.AtarName, tblAtar.UrlAddress, tblAtar.SugAtar, tblAtar.Email, tblAtar.UserName, tblAtar.Sisma, tblAtar.Remark FROM tblAtar"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "SaveBenMan")
        Dim cb As New OleDbCommandBuilder(da)
        Dim NewRow As DataRow
        NewRow = ds.Tables("SaveBenMan").NewRow
        NewRow(0) = txtAtarName.Text
        NewRow(1) = txtUrlAddress.Text
        NewRow(2) = txtSugAtar.Text
        NewRow(3) = txtEmail.Text
        NewRow(4) = txtUserName.Text
        NewRow(5) = txtPassWord.Text
        NewRow(6) = txtRemark.Text
        ds.Tables("SaveBenMan").Rows.Add(NewRow)
        da.Update(ds, "SaveBenMan")
        MsgBox("שמירת האתר החדש בוצעה בהצלחה", MsgBoxStyle.OkOnly, "שמירה")
        btnAddNewAtar.Enabled = True
        btnDelete.Enabled = True
        btnUpdate.Enabled = True
        dtgSites.Enabled = True
        btnSaveNewAtar.Enabled = False
        btnBitulAddNewAtar.Visible = False
        Peilut &= "שמר אתר חדש " & txtAtarName.Text & " | " & txtUrlAddress.Text & vbCrLf
        ds.Clear()
        sql = "SELECT tblAtar.AtarId, tblAtar.AtarName, tblAtar.UrlAddress, tblAtar.SugAtar, tblAtar.Email, tblAtar.UserName, tblAtar.Sisma, tblAtar.Remark FROM tblAtar"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "AfterShmira")
        dtgSites.DataSource = ds.Tables("AfterShmira")
        Call SadotTavla()
        MaxRows = ds.Tables("AfterShmira").Rows.Count
        con.Close()

        ' Ticking chkAll raises CheckedChanged only if it was unticked, which resets the search to
        ' the full list.
        chkAll.CheckState = CheckState.Checked

    End Sub

    ''' <summary>
    ''' Requires the same fields as saving a new site. It rereads the selected row, overwrites
    ''' columns 1 to 7 with the box contents, and lets the command builder write the UPDATE.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        If String.IsNullOrEmpty(txtAtarName.Text) Or String.IsNullOrEmpty(txtEmail.Text) Or String.IsNullOrEmpty(txtPassWord.Text) Or String.IsNullOrEmpty(txtSugAtar.Text) Or String.IsNullOrEmpty(txtUrlAddress.Text) Or String.IsNullOrEmpty(txtUserName.Text) Then
            MsgBox("לא הוקלדו נתונים", MsgBoxStyle.Critical, "שגיאה")
            Exit Sub
        End If

        con.Open()
        ' Only this table is emptied: the grid is bound to another table of ds.
        ds.Tables("Idkun")?.Clear()
        sql = "SELECT tblAtar.AtarId, tblAtar.AtarName, tblAtar.UrlAddress, tblAtar.SugAtar, tblAtar.Email, tblAtar.UserName, tblAtar.Sisma, tblAtar.Remark FROM tblAtar WHERE AtarId = " & AtarIdUserChoose
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "Idkun")
        Dim cb As New OleDbCommandBuilder(da)
        ds.Tables("Idkun").Rows(0).Item(1) = txtAtarName.Text
        ds.Tables("Idkun").Rows(0).Item(2) = txtUrlAddress.Text
        ds.Tables("Idkun").Rows(0).Item(3) = txtSugAtar.Text
        ds.Tables("Idkun").Rows(0).Item(4) = txtEmail.Text
        ds.Tables("Idkun").Rows(0).Item(5) = txtUserName.Text
        ds.Tables("Idkun").Rows(0).Item(6) = txtPassWord.Text
        ds.Tables("Idkun").Rows(0).Item(7) = txtRemark.Text
        ' The command builder needs the table's primary key in the select to generate the UPDATE;
        ' AtarId is included for that.
        da.Update(ds, "Idkun")
        con.Close()
        MsgBox("הפרטים עודכנו בהצלחה", MsgBoxStyle.Information, "עדכון פרטים")

        ' Setting the search to the site's name reloads the grid filtered to rows matching that
        ' name, so the edited site is what the user sees.
        txtSearch.Text = txtAtarName.Text

        Peilut &= "עדכן שינויים באתר קיים " & txtAtarName.Text & " | " & txtUrlAddress.Text & vbCrLf

    End Sub

    ''' <summary>
    ''' Counts all sites, refuses to delete the last one, and asks for confirmation. On Yes, it runs
    ''' the DELETE for AtarIdUserChoose and reloads the full grid.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim marker As Long
        Dim str As String

        con.Open()
        ' Only this table is emptied, so the grid keeps its rows if the user answers No.
        ds.Tables("CheckBforeDelete")?.Clear()
        sql = "SELECT tblAtar.AtarId, tblAtar.AtarName, tblAtar.UrlAddress, tblAtar.SugAtar, tblAtar.Email, tblAtar.UserName, tblAtar.Sisma, tblAtar.Remark FROM tblAtar"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "CheckBforeDelete")
        MaxRows = ds.Tables("CheckBforeDelete").Rows.Count
        con.Close()

        ' With one row left, the delete is refused. Setting the search to "a" and then "" raises
        ' TextChanged twice and leaves the full list shown, because assigning the same text again
        ' wouldn't raise the event.
        If MaxRows = 1 Then
            MsgBox("לא ניתן לבצע מחיקה זו" & vbCrLf & "יש להוסיף אתר חדש, ולאחר מכן למחוק את האתר הקיים", MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxRight, "שגיאה")
            txtSearch.Text = "a"
            txtSearch.Text = ""
            Exit Sub
        End If

        str = "אזהרה" & vbCrLf & vbCrLf & "פעולה זו תבצע מחיקה של :" & vbCrLf & txtAtarName.Text & vbCrLf & vbCrLf & "ממסד הנתונים" & vbCrLf & vbCrLf & "האם לבצע את הפעולה"
        marker = MsgBox(str, MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.MsgBoxRtlReading, "מחיקה")
        If marker = MsgBoxResult.Yes Then
            Peilut &= "מחק אתר קיים " & txtAtarName.Text & " | " & txtUrlAddress.Text & vbCrLf
            con.Open()
            ds.Clear()
            ' The DELETE runs as the adapter's select command, which Fill executes; no rows come
            ' back.
            sql = "DELETE FROM tblAtar WHERE AtarId = " & AtarIdUserChoose
            da = New OleDbDataAdapter(sql, con)
            da.Fill(ds, "MechakAtar")
            con.Close()

            MsgBox("המחיקה בוצעה בהצלחה", MsgBoxStyle.Information, "מחיקה")
            txtSearch.Text = "a"
            txtSearch.Text = ""
        Else
            MsgBox("פעולת מחיקת האתר בוטלה", MsgBoxStyle.Exclamation, "ביטול מחיקה")
            ' On No, the grid is narrowed to rows matching the site's name.
            txtSearch.Text = txtAtarName.Text
        End If

    End Sub

    ''' <summary>
    ''' Ticking reloads the full site list through the search trick; unticking does nothing.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        If chkAll.CheckState = CheckState.Checked Then
            txtSearch.Text = "a"
            txtSearch.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Restores the buttons and the grid disabled by btnAddNewAtar_Click, then reloads the full
    ''' list.
    ''' </summary>
    Private Sub btnBitulAddNewAtar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBitulAddNewAtar.Click
        MsgBox("ביטול פעולת שמירת אתר חדש", MsgBoxStyle.Critical, "ביטול פעולת שמירה")
        btnAddNewAtar.Enabled = True
        btnDelete.Enabled = True
        btnUpdate.Enabled = True
        dtgSites.Enabled = True
        btnSaveNewAtar.Enabled = False
        btnBitulAddNewAtar.Visible = False
        txtSearch.Text = "a"
        txtSearch.Text = ""
    End Sub

    Private Sub btnSubjectCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubjectCopy.Click
        txtSubject.SelectAll()
        Clipboard.Clear()
        If txtSubject.SelectedText <> "" Then Clipboard.SetText(txtSubject.SelectedText)
    End Sub

    ''' <summary>
    ''' Shows message row incDecM. Callers keep incDecM between 0 and MaxRowsM - 1.
    ''' </summary>
    Private Sub Nevigate()
        txtMessageId.Text = dsM.Tables("Messages").Rows(incDecM).Item(0)
        txtSubject.Text = dsM.Tables("Messages").Rows(incDecM).Item(1)
        txtMessageBody.Text = dsM.Tables("Messages").Rows(incDecM).Item(2)
    End Sub

    Private Sub btnMessageCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMessageCopy.Click
        txtMessageBody.SelectAll()
        Clipboard.Clear()
        If txtMessageBody.SelectedText <> "" Then Clipboard.SetText(txtMessageBody.SelectedText)
    End Sub

    ''' <summary>
    ''' Jumps to the last message. With 3 messages, it sets incDecM to 2, or only warns if it is
    ''' already 2.
    ''' </summary>
    Private Sub btnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast.Click
        If incDecM = MaxRowsM - 1 Then
            MsgBox("הינך ברשומה האחרונה", MsgBoxStyle.Exclamation, "רשומה אחרונה")
            Exit Sub
        End If

        incDecM = MaxRowsM - 1
        Call Nevigate()
    End Sub

    ''' <summary>
    ''' Steps one message forward. With 3 messages and starting at -1, presses show rows 0, 1 and 2,
    ''' then the warning.
    ''' </summary>
    Private Sub btnForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward.Click
        If incDecM = MaxRowsM - 1 Then
            MsgBox("הגעת לרשומה האחרונה", MsgBoxStyle.Exclamation, "רשומה אחרונה")
            Exit Sub
        End If

        incDecM = incDecM + 1
        Call Nevigate()
    End Sub

    ''' <summary>
    ''' At -1 or 0, this shows the first-record warning instead of moving.
    ''' </summary>
    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        If incDecM > 0 Then
            incDecM = incDecM - 1
            Call Nevigate()
        Else
            MsgBox("הגעת לרשומה הראשונה", MsgBoxStyle.Exclamation, "רשומה ראשונה")
        End If

    End Sub

    ''' <summary>
    ''' From -1 the test fails, so incDecM becomes 0 and the first row is shown again.
    ''' </summary>
    Private Sub btnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirst.Click
        If incDecM = 0 Then
            MsgBox("הינך ברשומה הראשונה", MsgBoxStyle.Exclamation, "רשומה ראשונה")
            Exit Sub
        End If

        incDecM = 0
        Call Nevigate()
    End Sub

    Private Sub btnClearForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearForm.Click
        txtMessageId.Clear()
        txtSubject.Clear()
        txtMessageBody.Clear()
    End Sub

    ''' <summary>
    ''' Keeps at least one message, since Load and the reloads below read Rows(0). It deletes row
    ''' incDecM, then reloads and shows the first row.
    ''' </summary>
    Private Sub btnDeleteMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteMessage.Click

        If MaxRowsM = 1 Then
            MsgBox("זוהי ההודעה היחידה במסד הנתונים ולא ניתן למחוק אותה. כדי לפתור את הבעיה יש ליצור הודעה חדשה ולאחר מכן למחוק הודעה זו", MsgBoxStyle.Critical, "לא ניתן למחוק הודעה זו")
            Exit Sub
        End If

        ' -1 means the first row is on screen, so that row is deleted.
        If incDecM = -1 Then incDecM = 0
        ' The builder gives daM the DELETE command for Update. con isn't opened here; the
        ' adapter's Update and Fill open a closed connection for the call and close it again.
        Dim cb As New OleDbCommandBuilder(daM)

        dsM.Tables("Messages").Rows(incDecM).Delete()
        ' The count is decremented here and then recomputed from the reloaded table.
        MaxRowsM = MaxRowsM - 1
        daM.Update(dsM, "Messages")

        dsM.Clear()
        sqlM = "SELECT * FROM tblMessage"
        daM = New OleDbDataAdapter(sqlM, con)
        daM.Fill(dsM, "Messages")

        txtMessageId.Text = dsM.Tables("Messages").Rows(0).Item(0)
        txtSubject.Text = dsM.Tables("Messages").Rows(0).Item(1)
        txtMessageBody.Text = dsM.Tables("Messages").Rows(0).Item(2)

        MaxRowsM = dsM.Tables("Messages").Rows.Count
        incDecM = 0

        MsgBox("ההודעה נמחקה ממסד הנתונים בהצלחה", MsgBoxStyle.Information, "מחיקת הודעה")
    End Sub

    ''' <summary>
    ''' Clears the message boxes and disables update and delete, so the blank form can't be written
    ''' over an existing row until it is saved.
    ''' </summary>
    Private Sub btnAddNewMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewMessage.Click
        btnSaveNewMessage.Enabled = True
        btnAddNewMessage.Enabled = False
        btnUpdateMessage.Enabled = False
        btnDeleteMessage.Enabled = False
        txtMessageId.Clear()
        txtSubject.Clear()
        txtMessageBody.Clear()
        txtSubject.Focus()
    End Sub

    ''' <summary>
    ''' Validates subject and body separately, so an empty subject and an empty body each get their
    ''' own message. It then inserts a new row and reloads, leaving the first message shown with
    ''' incDecM at -1.
    ''' </summary>
    Private Sub btnSaveNewMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNewMessage.Click

        If String.IsNullOrEmpty(txtSubject.Text) And String.IsNullOrEmpty(txtMessageBody.Text) Then
            MsgBox("לא הוקלדו נתונים", MsgBoxStyle.Critical, "שגיאה")
            Exit Sub
        ElseIf String.IsNullOrEmpty(txtSubject.Text) Then
            MsgBox("לא הוקלד נושא להודעה", MsgBoxStyle.Critical, "שגיאה")
            Exit Sub
        ElseIf String.IsNullOrEmpty(txtMessageBody.Text) Then
            MsgBox("לא הוקלד תוכן להודעה", MsgBoxStyle.Critical, "שגיאה")
            Exit Sub
        End If


        con.Open()

        If incDecM = -1 Then incDecM = 0

        Dim cb As New OleDbCommandBuilder(daM)
        Dim NewRow As DataRow

        ' Column 0 is left unset in the new row, so the generated INSERT doesn't write it.
        NewRow = dsM.Tables("Messages").NewRow
        NewRow(1) = txtSubject.Text
        NewRow(2) = txtMessageBody.Text

        dsM.Tables("Messages").Rows.Add(NewRow)
        daM.Update(dsM, "Messages")

        MsgBox("הודעה חדשה נשמרה בהצלחה", MsgBoxStyle.Information, "שמירה")
        ' The log line joins the new subject with the name in the site box.
        Peilut &= "שמר הודעה חדשה בנושא " & txtSubject.Text & " | " & txtAtarName.Text & vbCrLf
        dsM.Clear()

        sqlM = "SELECT * FROM tblMessage"
        daM = New OleDbDataAdapter(sqlM, con)
        daM.Fill(dsM, "Messages")

        txtMessageId.Text = dsM.Tables("Messages").Rows(0).Item(0)
        txtSubject.Text = dsM.Tables("Messages").Rows(0).Item(1)
        txtMessageBody.Text = dsM.Tables("Messages").Rows(0).Item(2)

        MaxRowsM = dsM.Tables("Messages").Rows.Count
        incDecM = -1
        con.Close()

        btnSaveNewMessage.Enabled = False
        btnAddNewMessage.Enabled = True
        btnUpdateMessage.Enabled = True
        btnDeleteMessage.Enabled = True


    End Sub

    ''' <summary>
    ''' Overwrites row incDecM, its id included, with the three boxes and writes the change back
    ''' through daM's generated UPDATE.
    ''' </summary>
    Private Sub btnUpdateMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateMessage.Click

        If String.IsNullOrEmpty(txtSubject.Text) And String.IsNullOrEmpty(txtMessageBody.Text) Then
            MsgBox("לא הוקלדו נתונים", MsgBoxStyle.Critical, "שגיאה")
            Exit Sub
        ElseIf String.IsNullOrEmpty(txtSubject.Text) Then
            MsgBox("לא הוקלד נושא הודעה", MsgBoxStyle.Critical, "שגיאה")
            Exit Sub
        ElseIf String.IsNullOrEmpty(txtMessageBody.Text) Then
            MsgBox("לא הוקלד תוכן להודעה", MsgBoxStyle.Critical, "שגיאה")
            Exit Sub
        End If

        ' -1 means the first row is on screen, so that row is the one updated.
        If incDecM = -1 Then incDecM = 0

        Dim cb As New OleDbCommandBuilder(daM)
        dsM.Tables("Messages").Rows(incDecM).Item(0) = txtMessageId.Text
        dsM.Tables("Messages").Rows(incDecM).Item(1) = txtSubject.Text
        dsM.Tables("Messages").Rows(incDecM).Item(2) = txtMessageBody.Text
        daM.Update(dsM, "Messages")
        MsgBox("ההודעה עודכנה בהצלחה", MsgBoxStyle.Information, "עדכון הודעה")

    End Sub

    ''' <summary>
    ''' Opens frmSismaUpdate modally.
    ''' </summary>
    Private Sub btnSismatKnisa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSismatKnisa.Click
        frmSismaUpdate.ShowDialog()
    End Sub

    Private Sub dtgSites_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgSites.CellContentClick

    End Sub

    ''' <summary>
    ''' Shows the time. Characters 7 and 8 of "HH:mm:ss" are the seconds, so any tick during second
    ''' 00, 15, 30 or 45 of a minute shows a new ad.
    ''' </summary>
    Private Sub tmrNow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrNow.Tick
        lblTime.Text = Format(Now(), "HH:mm:ss")

        If Mid(lblTime.Text, 7, 2) = "00" Or Mid(lblTime.Text, 7, 2) = "15" Or Mid(lblTime.Text, 7, 2) = "30" Or Mid(lblTime.Text, 7, 2) = "45" Then

            Call HatzegAds()

        End If

    End Sub

    ''' <summary>
    ''' Fetches the ad file only while the ad list is empty. Load clears the list first, so the
    ''' fetch happens at startup.
    ''' </summary>
    Private Sub Pirsomot()

        AdsFileImported = "http://ads-host.example/wp-content/uploads/progrun/websitesubmitterads.txt"
        If lstAdsInSoftware.Items.Count = 0 Then
            Call LoadAdsInSoftware()
        End If

    End Sub

    ''' <summary>
    ''' Picks a random ad slot and reads its title, address and picture. If any index is past the
    ''' end, as when only "None" was loaded, the built-in fallback ad is used.
    ''' </summary>
    Private Sub HatzegAds()
        Call ChoosePirsometRandomalit()
        lblAdClickHere.Visible = True
        Try
            AdTitle = lstAdsInSoftware.Items.Item(AdsMone + 1).ToString
            AdUrl = lstAdsInSoftware.Items.Item(AdsMone + 2).ToString
            AdPic = lstAdsInSoftware.Items.Item(AdsMone + 3).ToString
        Catch ex As Exception
            AdTitle = "עולם הדוגמאות - אתר שיש בו הכל"
            AdUrl = "https://submitter-site.example/"
            AdPic = "https://i.imgur.com/oyIjwFo.png"
        End Try

        lblAdTitle.Text = AdTitle
        Try
            picAd.Visible = True
            ' Load fetches the image synchronously on the UI thread; on failure the picture box is
            ' hidden.
            picAd.Load(AdPic)
        Catch ex As Exception
            picAd.Visible = False
        End Try
        lblAdClickHere.Text = "לחץ כאן לפרטים נוספים"

    End Sub

    ''' <summary>
    ''' Picks a start offset that is a multiple of 3. Ran.Next(1, Count) returns 1 to Count-1. With
    ''' Count 10 ("None" plus three ads): 1-2 give 0, 3-5 give 3, 6-8 give 6, and 9 gives 9. Offset
    ''' 9 points past the end, so the fallback ad is used. Randomize seeds VB's Rnd generator, which
    ''' is separate from Ran.
    ''' </summary>
    Private Sub ChoosePirsometRandomalit()
        Randomize()
        AdsMone = Ran.Next(1, lstAdsInSoftware.Items.Count)
        AdsMone = Int(AdsMone / 3)
        AdsMone = AdsMone * 3
    End Sub

    ''' <summary>
    ''' With "default", the shell opens the URL with its associated program. Otherwise it runs the
    ''' named browser with the URL as its argument, and falls back to the shell if that start fails.
    ''' </summary>
    Private Sub NavigateWebURL(ByVal URL As String, Optional ByVal browser As String = "default")

        If browser = "default" Then
            System.Diagnostics.Process.Start(URL)
        Else


            Try
                System.Diagnostics.Process.Start(browser, URL)
            Catch ex As Exception
                System.Diagnostics.Process.Start(URL)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Logs the click and opens the ad address only if it is an absolute http or https address.
    ''' </summary>
    Private Sub picAd_Click(sender As Object, e As EventArgs) Handles picAd.Click

        Peilut &= "תמונה נלחצה: " & lblAdTitle.Text & vbCrLf
        If IsWebAddress(AdUrl) Then
            Call NavigateWebURL(AdUrl, "default")
        End If

    End Sub

    Private Sub lblAdClickHere_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblAdClickHere.LinkClicked

        Peilut &= "פרסומת נלחצה: " & lblAdTitle.Text & vbCrLf
        If IsWebAddress(AdUrl) Then
            Call NavigateWebURL(AdUrl, "default")
        End If

    End Sub

    Private Function IsWebAddress(ByVal url As String) As Boolean
        Dim parsed As Uri = Nothing
        If String.IsNullOrEmpty(url) Then Return False
        Return Uri.TryCreate(url.Trim(), UriKind.Absolute, parsed) AndAlso (parsed.Scheme = Uri.UriSchemeHttp OrElse parsed.Scheme = Uri.UriSchemeHttps)
    End Function

    ''' <summary>
    ''' Opens the selected site's address with the default handler, then logs it.
    ''' </summary>
    Private Sub btnHatzegUrlBrowser_Click(sender As Object, e As EventArgs) Handles btnHatzegUrlBrowser.Click
        Call NavigateWebURL(txtUrlAddress.Text, "default")
        Peilut &= "מציג את האתר בדפדפן המשתמש " & txtAtarName.Text & " | " & txtUrlAddress.Text & vbCrLf

    End Sub

    Private Sub picAd_MouseLeave(sender As Object, e As EventArgs) Handles picAd.MouseLeave
        picAd.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows the hand cursor over the clickable ad picture, and MouseLeave restores the default
    ''' cursor.
    ''' </summary>
    Private Sub picAd_MouseMove(sender As Object, e As MouseEventArgs) Handles picAd.MouseMove
        picAd.Cursor = Cursors.Hand
    End Sub
End Class
