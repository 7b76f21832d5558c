Imports System.Data
Imports System.Data.OleDb

Public Class frmSismatKnisa
    Dim con As New OleDbConnection
    Dim ds As New DataSet
    Dim da As New OleDbDataAdapter
    Dim sql As String
    Dim incDec As Integer
    Dim MaxRows As Integer
    Private Sub frmSismatKnisa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Fills the fields
        txtNewSisma.Text = ""
        txtNewSisma.Focus()

        'Connection String
        con.ConnectionString = DbProvider & DbSource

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

        'If the record is 0
        If (MaxRows < 1) Then
            'Open form frmMain
            frmMain.Show()
            'Close Current Form
            Me.Close()
        End If

        'Close connection
        con.Close()
    End Sub
    Private Sub btnSaveNewSisma_Click(sender As Object, e As EventArgs) Handles btnSaveNewSisma.Click
        'Open Connection
        con.Open()

        'Clear the dataset
        ds.Clear()

        'Set the Query
        sql = "SELECT * FROM tblUser WHERE PasValid = ?"

        'Fill the dataset from dataadapter
        da = New OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@PasValid", txtNewSisma.Text)
        da.Fill(ds, "Sisma")

        'Set the row number to the Maxrows
        MaxRows = ds.Tables("Sisma").Rows.Count

        'Check if the password exists
        If (MaxRows < 1) Then
            MsgBox("סיסמא שגויה. נסה שוב", vbCritical + vbOKOnly, "שגיאה")
            txtNewSisma.Text = ""
            txtNewSisma.Focus()
            'Close Connection
            con.Close()
        Else
            'Open form frmMain
            frmMain.Show()
            'Close Connection
            con.Close()
            'Close this form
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
