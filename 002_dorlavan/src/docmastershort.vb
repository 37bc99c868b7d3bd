Option Compare Text
Imports System.Data.SQLite

Public Class docmastershort

    Public Sub New()
        InitializeComponent()
        ' Given before its window is made: under Mono a window moved under the MDI client afterwards
        ' still gets messages once it is closed.
        Me.MdiParent = MDIParent1
    End Sub

    Private Sub docmastershort_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ' Adds the referring doctor to tbldoctor, where the billing form's doctor search finds it.
    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        If Not GF_Validate_Values(txtname.Text, "NB") Then
            MsgBox("Please enter doctor name.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
            Using cmd As New SQLiteCommand("INSERT INTO tbldoctor (docname) VALUES (@docname)", con)
                cmd.Parameters.AddWithValue("@docname", txtname.Text.Trim)
                cmd.ExecuteNonQuery()
            End Using
            MsgBox("Data Saved Successfully")
            Me.Close()
        Catch ex As Exception
            MsgBox("Data Not Saved..," & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
End Class
