Imports System.Data
Imports System.Data.OleDb

Public Class frmSismaUpdate
    Dim con As New OleDbConnection
    Dim ds As New DataSet
    Dim da As New OleDbDataAdapter
    Dim sql As String
    Dim incDec As Integer
    Dim MaxRows As Integer

    Private Sub frmSismaUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Set connection
        con.ConnectionString = DbProvider & DbSource

        'Fills the fields
        txtNewSisma.Text = ""

        'Open Connection
        con.Open()

        'Clear the dataset
        ds.Clear()

        'Set the Query
        sql = "SELECT * FROM tblUser"

        'Fill the dataset from dataadapter
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "Sisma")

        'Set the row number to the Maxrows
        MaxRows = ds.Tables("Sisma").Rows.Count
        If (MaxRows < 1) Then
            lblSismaCurrent.Text = "1234"
        Else
            lblSismaCurrent.Text = ds.Tables("Sisma").Rows(0).Item(5)
        End If
        'Close Connection
        con.Close()
    End Sub

    Private Sub btnSaveNewSisma_Click(sender As Object, e As EventArgs) Handles btnSaveNewSisma.Click
        'Check if the new password is not valid
        If String.IsNullOrEmpty(txtNewSisma.Text) Then
            MsgBox("לא הוקלדה סיסמא", vbCritical + vbOKOnly, "שגיאה")
            'If the new password is not valid as default
        ElseIf (txtNewSisma.Text = "1234") Then
            MsgBox("לא ניתן להגדיר סיסמא זו. נא הקלד סיסמא שונה", vbCritical + vbOKOnly, "סיסמא לא אפשרית")
            txtNewSisma.Text = ""
            'If password is valid
        Else
            'Open Connection
            If con.State = ConnectionState.Closed Then con.Open()

            'Clear the dataset
            ds.Clear()
            ''''''Check if Current Password = 1234(default)''''''
            If (lblSismaCurrent.Text = "1234") Then
                '1.Fill dataset with data from defined query
                sql = "SELECT * FROM tblUser"
                da = New OleDbDataAdapter(sql, con)
                da.Fill(ds, "SaveBenMan")
                '2.Build Command for dataadapter
                Dim insCom As New OleDbCommandBuilder(da)
                '3.Create new row from SaveBenMan table
                Dim newrow As DataRow = ds.Tables("SaveBenMan").NewRow
                '4.set values to the row
                newrow(5) = txtNewSisma.Text
                '5.Add the row to the table
                ds.Tables("SaveBenMan").Rows.Add(newrow)
                '5.Update da
                da.Update(ds, "SaveBenMan")
                '6.Finish.
                ''''''If (Current password != 1234(default))
            Else
                '1.Fill dataset with data matching query in tblUsers
                sql = "SELECT * FROM tblUser WHERE PasValid = ?"
                da = New OleDbDataAdapter(sql, con)
                da.SelectCommand.Parameters.AddWithValue("@PasValid", lblSismaCurrent.Text)
                da.Fill(ds, "Idkun")
                '2.Build Command for dataadapter
                Dim insCom As New OleDbCommandBuilder(da)
                '3.Set values to the first row (0) and column (5) of Idkun table
                ds.Tables("Idkun").Rows(0).Item(5) = txtNewSisma.Text
                '4.Update changes to da
                da.Update(ds, "Idkun")
                '5.Finish
            End If

            'Close connection
            con.Close()

            'Show Message
            MsgBox("שמירת הסיסמא החדשה בוצעה בהצלחה", vbOKOnly, "שמירה")
            Me.Close()
        End If
    End Sub

    Private Sub txtNewSisma_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNewSisma.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            'Invokes button_Click function
            btnSaveNewSisma_Click(sender, e)
        End If
    End Sub

    Private Sub txtNewSisma_TextChanged(sender As Object, e As EventArgs) Handles txtNewSisma.TextChanged

    End Sub
End Class
