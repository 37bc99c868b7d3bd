Imports System.Reflection
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Answers the modal windows a job opens: a timer on the test's thread keeps the text of each
' message box and answers it, types FileName into a file dialog and presses its Open button.
Public Class MessageBoxes
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    Public Answer As DialogResult
    Public FileName As String
    Private WithEvents timer As New Timer With {.Interval = 50}

    Public Sub New(Optional answer As DialogResult = DialogResult.OK, Optional fileName As String = Nothing)
        Me.Answer = answer
        Me.FileName = fileName
        timer.Start()
    End Sub

    Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not f.Modal OrElse f.InvokeRequired Then Continue For
            Dim text = Field(f, "msgbox_text")
            If text IsNot Nothing Then Seen.Add(text)
            Dim dialog = TryCast(Field(f, "owner"), FileDialog)
            If dialog IsNot Nothing AndAlso FileName IsNot Nothing AndAlso Answer = DialogResult.OK Then
                CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = FileName
                CType(Field(dialog, "openSaveButton"), Button).PerformClick()
            Else
                f.DialogResult = Answer
            End If
        Next
    End Sub

    ' A private field of Mono's own forms, looked for up the class chain.
    Private Shared Function Field(o As Object, name As String) As Object
        Dim t = o.GetType
        Do While t IsNot Nothing
            Dim fi = t.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic)
            If fi IsNot Nothing Then Return fi.GetValue(o)
            t = t.BaseType
        Loop
        Return Nothing
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
