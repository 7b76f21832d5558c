<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSismaUpdate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSismaUpdate))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblSismaCurrent = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNewSisma = New System.Windows.Forms.TextBox()
        Me.btnSaveNewSisma = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(70, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "סיסמת כניסה נוכחית:"
        '
        'lblSismaCurrent
        '
        Me.lblSismaCurrent.AutoSize = True
        Me.lblSismaCurrent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSismaCurrent.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblSismaCurrent.Location = New System.Drawing.Point(118, 48)
        Me.lblSismaCurrent.Name = "lblSismaCurrent"
        Me.lblSismaCurrent.Size = New System.Drawing.Size(35, 13)
        Me.lblSismaCurrent.TabIndex = 1
        Me.lblSismaCurrent.Text = "0000"
        Me.lblSismaCurrent.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(59, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(141, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "הקלד סיסמת כניסה חדשה:"
        '
        'txtNewSisma
        '
        Me.txtNewSisma.Location = New System.Drawing.Point(62, 117)
        Me.txtNewSisma.Name = "txtNewSisma"
        Me.txtNewSisma.Size = New System.Drawing.Size(138, 20)
        Me.txtNewSisma.TabIndex = 3
        '
        'btnSaveNewSisma
        '
        Me.btnSaveNewSisma.Location = New System.Drawing.Point(62, 143)
        Me.btnSaveNewSisma.Name = "btnSaveNewSisma"
        Me.btnSaveNewSisma.Size = New System.Drawing.Size(138, 35)
        Me.btnSaveNewSisma.TabIndex = 4
        Me.btnSaveNewSisma.Text = "שמור סיסמא חדשה"
        Me.btnSaveNewSisma.UseVisualStyleBackColor = True
        '
        'frmSismaUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Azure
        Me.ClientSize = New System.Drawing.Size(248, 216)
        Me.Controls.Add(Me.btnSaveNewSisma)
        Me.Controls.Add(Me.txtNewSisma)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblSismaCurrent)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSismaUpdate"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.Text = "עדכון סיסמת כניסה לתוכנה"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblSismaCurrent As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNewSisma As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveNewSisma As System.Windows.Forms.Button
End Class
