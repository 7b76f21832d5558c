<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.dtgSites = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtAtarName = New System.Windows.Forms.TextBox()
        Me.txtUrlAddress = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPassWord = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnAddNewAtar = New System.Windows.Forms.Button()
        Me.btnSaveNewAtar = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnEmailCopy = New System.Windows.Forms.Button()
        Me.btnUserNameCopy = New System.Windows.Forms.Button()
        Me.btnPassWordCopy = New System.Windows.Forms.Button()
        Me.chkSisma = New System.Windows.Forms.CheckBox()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSugAtar = New System.Windows.Forms.TextBox()
        Me.txtRemark = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.btnBitulAddNewAtar = New System.Windows.Forms.Button()
        Me.pnlMessages = New System.Windows.Forms.Panel()
        Me.btnClearForm = New System.Windows.Forms.Button()
        Me.btnDeleteMessage = New System.Windows.Forms.Button()
        Me.btnAddNewMessage = New System.Windows.Forms.Button()
        Me.btnUpdateMessage = New System.Windows.Forms.Button()
        Me.btnSaveNewMessage = New System.Windows.Forms.Button()
        Me.btnMessageCopy = New System.Windows.Forms.Button()
        Me.btnSubjectCopy = New System.Windows.Forms.Button()
        Me.btnLast = New System.Windows.Forms.Button()
        Me.btnForward = New System.Windows.Forms.Button()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.btnFirst = New System.Windows.Forms.Button()
        Me.txtMessageBody = New System.Windows.Forms.RichTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.txtMessageId = New System.Windows.Forms.TextBox()
        Me.lblBasad = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.btnSismatKnisa = New System.Windows.Forms.Button()
        Me.tlpAd = New System.Windows.Forms.TableLayoutPanel()
        Me.lblAdTitle = New System.Windows.Forms.Label()
        Me.lblAdClickHere = New System.Windows.Forms.LinkLabel()
        Me.picAd = New System.Windows.Forms.PictureBox()
        Me.lstAdsInSoftware = New System.Windows.Forms.ListBox()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.tmrNow = New System.Windows.Forms.Timer(Me.components)
        Me.btnHatzegUrlBrowser = New System.Windows.Forms.Button()
        Me.lblSyum = New System.Windows.Forms.Label()
        Me.wbrContact = New System.Windows.Forms.WebBrowser()
        CType(Me.dtgSites, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMessages.SuspendLayout()
        Me.tlpAd.SuspendLayout()
        CType(Me.picAd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtgSites
        '
        Me.dtgSites.AllowUserToAddRows = False
        Me.dtgSites.AllowUserToDeleteRows = False
        Me.dtgSites.AllowUserToOrderColumns = True
        Me.dtgSites.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(254, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgSites.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dtgSites.ColumnHeadersHeight = 25
        Me.dtgSites.Location = New System.Drawing.Point(517, 39)
        Me.dtgSites.Name = "dtgSites"
        Me.dtgSites.ReadOnly = True
        Me.dtgSites.Size = New System.Drawing.Size(518, 562)
        Me.dtgSites.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1060, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "שם אתר:"
        '
        'txtAtarName
        '
        Me.txtAtarName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAtarName.Location = New System.Drawing.Point(1117, 12)
        Me.txtAtarName.Name = "txtAtarName"
        Me.txtAtarName.Size = New System.Drawing.Size(241, 20)
        Me.txtAtarName.TabIndex = 1
        '
        'txtUrlAddress
        '
        Me.txtUrlAddress.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUrlAddress.Location = New System.Drawing.Point(1116, 38)
        Me.txtUrlAddress.Name = "txtUrlAddress"
        Me.txtUrlAddress.Size = New System.Drawing.Size(242, 20)
        Me.txtUrlAddress.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1043, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "כתובת אתר:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(1059, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "סוג אתר:"
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail.Location = New System.Drawing.Point(1117, 90)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(241, 20)
        Me.txtEmail.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(1060, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "אי-מייל:"
        '
        'txtUserName
        '
        Me.txtUserName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserName.Location = New System.Drawing.Point(1116, 116)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(242, 20)
        Me.txtUserName.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(1041, 113)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "שם משתמש:"
        '
        'txtPassWord
        '
        Me.txtPassWord.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassWord.Location = New System.Drawing.Point(1116, 142)
        Me.txtPassWord.Name = "txtPassWord"
        Me.txtPassWord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassWord.Size = New System.Drawing.Size(149, 20)
        Me.txtPassWord.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(1065, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "סיסמא:"
        '
        'btnAddNewAtar
        '
        Me.btnAddNewAtar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddNewAtar.Location = New System.Drawing.Point(1051, 167)
        Me.btnAddNewAtar.Name = "btnAddNewAtar"
        Me.btnAddNewAtar.Size = New System.Drawing.Size(94, 24)
        Me.btnAddNewAtar.TabIndex = 14
        Me.btnAddNewAtar.Text = "הוסף אתר חדש"
        Me.btnAddNewAtar.UseVisualStyleBackColor = True
        '
        'btnSaveNewAtar
        '
        Me.btnSaveNewAtar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveNewAtar.Enabled = False
        Me.btnSaveNewAtar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnSaveNewAtar.Location = New System.Drawing.Point(1160, 167)
        Me.btnSaveNewAtar.Name = "btnSaveNewAtar"
        Me.btnSaveNewAtar.Size = New System.Drawing.Size(94, 24)
        Me.btnSaveNewAtar.TabIndex = 15
        Me.btnSaveNewAtar.Text = "שמור אתר חדש"
        Me.btnSaveNewAtar.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Location = New System.Drawing.Point(1106, 197)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(94, 24)
        Me.btnUpdate.TabIndex = 16
        Me.btnUpdate.Text = "עדכן שינויים"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(1228, 197)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(94, 24)
        Me.btnDelete.TabIndex = 17
        Me.btnDelete.Text = "מחק אתר קיים"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnEmailCopy
        '
        Me.btnEmailCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEmailCopy.Location = New System.Drawing.Point(1367, 89)
        Me.btnEmailCopy.Name = "btnEmailCopy"
        Me.btnEmailCopy.Size = New System.Drawing.Size(46, 20)
        Me.btnEmailCopy.TabIndex = 20
        Me.btnEmailCopy.Text = "העתק"
        Me.btnEmailCopy.UseVisualStyleBackColor = True
        '
        'btnUserNameCopy
        '
        Me.btnUserNameCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUserNameCopy.Location = New System.Drawing.Point(1367, 115)
        Me.btnUserNameCopy.Name = "btnUserNameCopy"
        Me.btnUserNameCopy.Size = New System.Drawing.Size(46, 20)
        Me.btnUserNameCopy.TabIndex = 21
        Me.btnUserNameCopy.Text = "העתק"
        Me.btnUserNameCopy.UseVisualStyleBackColor = True
        '
        'btnPassWordCopy
        '
        Me.btnPassWordCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPassWordCopy.Location = New System.Drawing.Point(1271, 141)
        Me.btnPassWordCopy.Name = "btnPassWordCopy"
        Me.btnPassWordCopy.Size = New System.Drawing.Size(46, 20)
        Me.btnPassWordCopy.TabIndex = 22
        Me.btnPassWordCopy.Text = "העתק"
        Me.btnPassWordCopy.UseVisualStyleBackColor = True
        '
        'chkSisma
        '
        Me.chkSisma.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSisma.AutoSize = True
        Me.chkSisma.Location = New System.Drawing.Point(1330, 145)
        Me.chkSisma.Name = "chkSisma"
        Me.chkSisma.Size = New System.Drawing.Size(83, 17)
        Me.chkSisma.TabIndex = 23
        Me.chkSisma.Text = "הצג סיסמא"
        Me.chkSisma.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(714, 11)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(171, 20)
        Me.txtSearch.TabIndex = 25
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(596, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 13)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "הקלד טקסט לחיפוש:"
        '
        'txtSugAtar
        '
        Me.txtSugAtar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSugAtar.Location = New System.Drawing.Point(1116, 64)
        Me.txtSugAtar.Name = "txtSugAtar"
        Me.txtSugAtar.Size = New System.Drawing.Size(242, 20)
        Me.txtSugAtar.TabIndex = 3
        '
        'txtRemark
        '
        Me.txtRemark.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRemark.Location = New System.Drawing.Point(1046, 240)
        Me.txtRemark.Multiline = True
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRemark.Size = New System.Drawing.Size(367, 361)
        Me.txtRemark.TabIndex = 174
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1043, 225)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 175
        Me.Label8.Text = "הערות לאתר:"
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.Location = New System.Drawing.Point(939, 13)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(70, 17)
        Me.chkAll.TabIndex = 176
        Me.chkAll.Text = "הצג הכל"
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'btnBitulAddNewAtar
        '
        Me.btnBitulAddNewAtar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBitulAddNewAtar.Location = New System.Drawing.Point(1271, 167)
        Me.btnBitulAddNewAtar.Name = "btnBitulAddNewAtar"
        Me.btnBitulAddNewAtar.Size = New System.Drawing.Size(147, 24)
        Me.btnBitulAddNewAtar.TabIndex = 177
        Me.btnBitulAddNewAtar.Text = "ביטול שמירת אתר חדש"
        Me.btnBitulAddNewAtar.UseVisualStyleBackColor = True
        Me.btnBitulAddNewAtar.Visible = False
        '
        'pnlMessages
        '
        Me.pnlMessages.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMessages.Controls.Add(Me.btnClearForm)
        Me.pnlMessages.Controls.Add(Me.btnSismatKnisa)
        Me.pnlMessages.Controls.Add(Me.btnDeleteMessage)
        Me.pnlMessages.Controls.Add(Me.btnAddNewMessage)
        Me.pnlMessages.Controls.Add(Me.btnUpdateMessage)
        Me.pnlMessages.Controls.Add(Me.btnSaveNewMessage)
        Me.pnlMessages.Controls.Add(Me.btnMessageCopy)
        Me.pnlMessages.Controls.Add(Me.btnSubjectCopy)
        Me.pnlMessages.Controls.Add(Me.btnLast)
        Me.pnlMessages.Controls.Add(Me.btnForward)
        Me.pnlMessages.Controls.Add(Me.btnPrevious)
        Me.pnlMessages.Controls.Add(Me.btnFirst)
        Me.pnlMessages.Controls.Add(Me.txtMessageBody)
        Me.pnlMessages.Controls.Add(Me.Label9)
        Me.pnlMessages.Controls.Add(Me.Label10)
        Me.pnlMessages.Controls.Add(Me.txtSubject)
        Me.pnlMessages.Controls.Add(Me.txtMessageId)
        Me.pnlMessages.Location = New System.Drawing.Point(7, 38)
        Me.pnlMessages.Name = "pnlMessages"
        Me.pnlMessages.Size = New System.Drawing.Size(504, 563)
        Me.pnlMessages.TabIndex = 179
        '
        'btnClearForm
        '
        Me.btnClearForm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearForm.Location = New System.Drawing.Point(6, 14)
        Me.btnClearForm.Name = "btnClearForm"
        Me.btnClearForm.Size = New System.Drawing.Size(122, 25)
        Me.btnClearForm.TabIndex = 51
        Me.btnClearForm.Text = "נקה טופס"
        Me.btnClearForm.UseVisualStyleBackColor = True
        '
        'btnDeleteMessage
        '
        Me.btnDeleteMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteMessage.Location = New System.Drawing.Point(6, 246)
        Me.btnDeleteMessage.Name = "btnDeleteMessage"
        Me.btnDeleteMessage.Size = New System.Drawing.Size(122, 25)
        Me.btnDeleteMessage.TabIndex = 50
        Me.btnDeleteMessage.Text = "מחק הודעה קיימת"
        Me.btnDeleteMessage.UseVisualStyleBackColor = True
        '
        'btnAddNewMessage
        '
        Me.btnAddNewMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddNewMessage.Location = New System.Drawing.Point(6, 130)
        Me.btnAddNewMessage.Name = "btnAddNewMessage"
        Me.btnAddNewMessage.Size = New System.Drawing.Size(122, 25)
        Me.btnAddNewMessage.TabIndex = 49
        Me.btnAddNewMessage.Text = "הוסף הודעה חדשה"
        Me.btnAddNewMessage.UseVisualStyleBackColor = True
        '
        'btnUpdateMessage
        '
        Me.btnUpdateMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdateMessage.Location = New System.Drawing.Point(6, 72)
        Me.btnUpdateMessage.Name = "btnUpdateMessage"
        Me.btnUpdateMessage.Size = New System.Drawing.Size(122, 25)
        Me.btnUpdateMessage.TabIndex = 48
        Me.btnUpdateMessage.Text = "עדכן פרטי הודעה"
        Me.btnUpdateMessage.UseVisualStyleBackColor = True
        '
        'btnSaveNewMessage
        '
        Me.btnSaveNewMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveNewMessage.Enabled = False
        Me.btnSaveNewMessage.Location = New System.Drawing.Point(6, 188)
        Me.btnSaveNewMessage.Name = "btnSaveNewMessage"
        Me.btnSaveNewMessage.Size = New System.Drawing.Size(122, 25)
        Me.btnSaveNewMessage.TabIndex = 47
        Me.btnSaveNewMessage.Text = "שמור הודעה חדשה"
        Me.btnSaveNewMessage.UseVisualStyleBackColor = True
        '
        'btnMessageCopy
        '
        Me.btnMessageCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMessageCopy.Location = New System.Drawing.Point(149, 143)
        Me.btnMessageCopy.Name = "btnMessageCopy"
        Me.btnMessageCopy.Size = New System.Drawing.Size(46, 20)
        Me.btnMessageCopy.TabIndex = 46
        Me.btnMessageCopy.Text = "העתק"
        Me.btnMessageCopy.UseVisualStyleBackColor = True
        '
        'btnSubjectCopy
        '
        Me.btnSubjectCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSubjectCopy.Location = New System.Drawing.Point(149, 22)
        Me.btnSubjectCopy.Name = "btnSubjectCopy"
        Me.btnSubjectCopy.Size = New System.Drawing.Size(46, 20)
        Me.btnSubjectCopy.TabIndex = 45
        Me.btnSubjectCopy.Text = "העתק"
        Me.btnSubjectCopy.UseVisualStyleBackColor = True
        '
        'btnLast
        '
        Me.btnLast.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLast.Location = New System.Drawing.Point(460, 520)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(37, 25)
        Me.btnLast.TabIndex = 44
        Me.btnLast.Text = "<<"
        Me.btnLast.UseVisualStyleBackColor = True
        '
        'btnForward
        '
        Me.btnForward.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnForward.Location = New System.Drawing.Point(382, 520)
        Me.btnForward.Name = "btnForward"
        Me.btnForward.Size = New System.Drawing.Size(37, 25)
        Me.btnForward.TabIndex = 43
        Me.btnForward.Text = "<"
        Me.btnForward.UseVisualStyleBackColor = True
        '
        'btnPrevious
        '
        Me.btnPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrevious.Location = New System.Drawing.Point(289, 520)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(37, 25)
        Me.btnPrevious.TabIndex = 42
        Me.btnPrevious.Text = ">"
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'btnFirst
        '
        Me.btnFirst.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFirst.Location = New System.Drawing.Point(201, 520)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(37, 25)
        Me.btnFirst.TabIndex = 41
        Me.btnFirst.Text = ">>"
        Me.btnFirst.UseVisualStyleBackColor = True
        '
        'txtMessageBody
        '
        Me.txtMessageBody.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMessageBody.Location = New System.Drawing.Point(201, 61)
        Me.txtMessageBody.Name = "txtMessageBody"
        Me.txtMessageBody.Size = New System.Drawing.Size(296, 453)
        Me.txtMessageBody.TabIndex = 37
        Me.txtMessageBody.Text = ""
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(427, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 13)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "נושא הודעה:"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(430, 45)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "תוכן הודעה:"
        '
        'txtSubject
        '
        Me.txtSubject.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubject.Location = New System.Drawing.Point(201, 22)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(296, 20)
        Me.txtSubject.TabIndex = 34
        '
        'txtMessageId
        '
        Me.txtMessageId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMessageId.Location = New System.Drawing.Point(164, 52)
        Me.txtMessageId.Name = "txtMessageId"
        Me.txtMessageId.Size = New System.Drawing.Size(31, 20)
        Me.txtMessageId.TabIndex = 33
        Me.txtMessageId.Visible = False
        '
        'lblBasad
        '
        Me.lblBasad.AutoSize = True
        Me.lblBasad.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblBasad.Location = New System.Drawing.Point(5, 6)
        Me.lblBasad.Name = "lblBasad"
        Me.lblBasad.Size = New System.Drawing.Size(18, 7)
        Me.lblBasad.TabIndex = 180
        Me.lblBasad.Text = "בס""ד"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(5, 19)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(41, 7)
        Me.lblVersion.TabIndex = 181
        Me.lblVersion.Text = "Vr.13.07.07"
        '
        'btnSismatKnisa
        '
        Me.btnSismatKnisa.Location = New System.Drawing.Point(6, 494)
        Me.btnSismatKnisa.Name = "btnSismatKnisa"
        Me.btnSismatKnisa.Size = New System.Drawing.Size(166, 20)
        Me.btnSismatKnisa.TabIndex = 186
        Me.btnSismatKnisa.Text = "הגדר סיסמת כניסה לתוכנה"
        Me.btnSismatKnisa.UseVisualStyleBackColor = True
        '
        'tlpAd
        '
        Me.tlpAd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpAd.BackColor = System.Drawing.Color.Transparent
        Me.tlpAd.ColumnCount = 2
        Me.tlpAd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.tlpAd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.tlpAd.Controls.Add(Me.lblAdTitle, 0, 0)
        Me.tlpAd.Controls.Add(Me.lblAdClickHere, 0, 1)
        Me.tlpAd.Controls.Add(Me.picAd, 1, 0)
        Me.tlpAd.Location = New System.Drawing.Point(12, 609)
        Me.tlpAd.Name = "tlpAd"
        Me.tlpAd.RowCount = 2
        Me.tlpAd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpAd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpAd.Size = New System.Drawing.Size(1402, 171)
        Me.tlpAd.TabIndex = 400
        '
        'lblAdTitle
        '
        Me.lblAdTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblAdTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAdTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblAdTitle.ForeColor = System.Drawing.Color.Green
        Me.lblAdTitle.Location = New System.Drawing.Point(494, 0)
        Me.lblAdTitle.Name = "lblAdTitle"
        Me.lblAdTitle.Size = New System.Drawing.Size(905, 85)
        Me.lblAdTitle.TabIndex = 352
        Me.lblAdTitle.Text = "Ad Text Line 1"
        Me.lblAdTitle.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblAdClickHere
        '
        Me.lblAdClickHere.AutoSize = True
        Me.lblAdClickHere.BackColor = System.Drawing.Color.Transparent
        Me.lblAdClickHere.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAdClickHere.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblAdClickHere.Location = New System.Drawing.Point(494, 85)
        Me.lblAdClickHere.Name = "lblAdClickHere"
        Me.lblAdClickHere.Size = New System.Drawing.Size(905, 86)
        Me.lblAdClickHere.TabIndex = 351
        Me.lblAdClickHere.TabStop = True
        Me.lblAdClickHere.Text = "לחץ כאן"
        Me.lblAdClickHere.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picAd
        '
        Me.picAd.BackColor = System.Drawing.Color.Transparent
        Me.picAd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picAd.Location = New System.Drawing.Point(3, 3)
        Me.picAd.Name = "picAd"
        Me.tlpAd.SetRowSpan(Me.picAd, 2)
        Me.picAd.Size = New System.Drawing.Size(485, 165)
        Me.picAd.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAd.TabIndex = 362
        Me.picAd.TabStop = False
        '
        'lstAdsInSoftware
        '
        Me.lstAdsInSoftware.FormattingEnabled = True
        Me.lstAdsInSoftware.Location = New System.Drawing.Point(971, 619)
        Me.lstAdsInSoftware.Name = "lstAdsInSoftware"
        Me.lstAdsInSoftware.Size = New System.Drawing.Size(38, 17)
        Me.lstAdsInSoftware.TabIndex = 402
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.BackColor = System.Drawing.Color.Transparent
        Me.lblTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.Black
        Me.lblTime.Location = New System.Drawing.Point(290, 11)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(55, 15)
        Me.lblTime.TabIndex = 403
        Me.lblTime.Text = "00:00:00"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrNow
        '
        Me.tmrNow.Enabled = True
        Me.tmrNow.Interval = 1000
        '
        'btnHatzegUrlBrowser
        '
        Me.btnHatzegUrlBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHatzegUrlBrowser.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnHatzegUrlBrowser.Location = New System.Drawing.Point(1368, 13)
        Me.btnHatzegUrlBrowser.Name = "btnHatzegUrlBrowser"
        Me.btnHatzegUrlBrowser.Size = New System.Drawing.Size(46, 70)
        Me.btnHatzegUrlBrowser.TabIndex = 404
        Me.btnHatzegUrlBrowser.Text = "הצג"
        Me.btnHatzegUrlBrowser.UseVisualStyleBackColor = True
        '
        'lblSyum
        '
        Me.lblSyum.AutoSize = True
        Me.lblSyum.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSyum.ForeColor = System.Drawing.Color.Red
        Me.lblSyum.Location = New System.Drawing.Point(422, 350)
        Me.lblSyum.Name = "lblSyum"
        Me.lblSyum.Size = New System.Drawing.Size(557, 31)
        Me.lblSyum.TabIndex = 405
        Me.lblSyum.Text = "... סוגר תוכנה ... שומר נתונים ... אנא המתן ..."
        Me.lblSyum.Visible = False
        '
        'wbrContact
        '
        Me.wbrContact.Location = New System.Drawing.Point(540, 10)
        Me.wbrContact.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbrContact.Name = "wbrContact"
        Me.wbrContact.ScriptErrorsSuppressed = True
        Me.wbrContact.Size = New System.Drawing.Size(37, 20)
        Me.wbrContact.TabIndex = 406
        Me.wbrContact.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1426, 792)
        Me.Controls.Add(Me.tlpAd)
        Me.Controls.Add(Me.wbrContact)
        Me.Controls.Add(Me.btnHatzegUrlBrowser)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblBasad)
        Me.Controls.Add(Me.pnlMessages)
        Me.Controls.Add(Me.btnBitulAddNewAtar)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.txtRemark)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtSugAtar)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.chkSisma)
        Me.Controls.Add(Me.btnPassWordCopy)
        Me.Controls.Add(Me.btnUserNameCopy)
        Me.Controls.Add(Me.btnEmailCopy)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnSaveNewAtar)
        Me.Controls.Add(Me.btnAddNewAtar)
        Me.Controls.Add(Me.txtPassWord)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtUrlAddress)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtAtarName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtgSites)
        Me.Controls.Add(Me.lblSyum)
        Me.Controls.Add(Me.lstAdsInSoftware)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "תוכנה לקידום אתרים - חינם לחלוטין"
        CType(Me.dtgSites, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMessages.ResumeLayout(False)
        Me.pnlMessages.PerformLayout()
        Me.tlpAd.ResumeLayout(False)
        Me.tlpAd.PerformLayout()
        CType(Me.picAd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtgSites As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAtarName As System.Windows.Forms.TextBox
    Friend WithEvents txtUrlAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPassWord As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnAddNewAtar As System.Windows.Forms.Button
    Friend WithEvents btnSaveNewAtar As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEmailCopy As System.Windows.Forms.Button
    Friend WithEvents btnUserNameCopy As System.Windows.Forms.Button
    Friend WithEvents btnPassWordCopy As System.Windows.Forms.Button
    Friend WithEvents chkSisma As System.Windows.Forms.CheckBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSugAtar As System.Windows.Forms.TextBox
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents btnBitulAddNewAtar As System.Windows.Forms.Button
    Friend WithEvents pnlMessages As System.Windows.Forms.Panel
    Friend WithEvents btnLast As System.Windows.Forms.Button
    Friend WithEvents btnForward As System.Windows.Forms.Button
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents btnFirst As System.Windows.Forms.Button
    Friend WithEvents txtMessageBody As System.Windows.Forms.RichTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtMessageId As System.Windows.Forms.TextBox
    Friend WithEvents btnClearForm As System.Windows.Forms.Button
    Friend WithEvents btnDeleteMessage As System.Windows.Forms.Button
    Friend WithEvents btnAddNewMessage As System.Windows.Forms.Button
    Friend WithEvents btnUpdateMessage As System.Windows.Forms.Button
    Friend WithEvents btnSaveNewMessage As System.Windows.Forms.Button
    Friend WithEvents btnMessageCopy As System.Windows.Forms.Button
    Friend WithEvents btnSubjectCopy As System.Windows.Forms.Button
    Friend WithEvents lblBasad As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents btnSismatKnisa As System.Windows.Forms.Button
    Friend WithEvents tlpAd As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblAdTitle As System.Windows.Forms.Label
    Friend WithEvents lblAdClickHere As System.Windows.Forms.LinkLabel
    Friend WithEvents picAd As System.Windows.Forms.PictureBox
    Friend WithEvents lstAdsInSoftware As System.Windows.Forms.ListBox
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents tmrNow As System.Windows.Forms.Timer
    Friend WithEvents btnHatzegUrlBrowser As System.Windows.Forms.Button
    Friend WithEvents lblSyum As System.Windows.Forms.Label
    Friend WithEvents wbrContact As WebBrowser
End Class
