' Mono's DateTimePicker takes Text only in its exact display format, and gives "" before its window
' exists; Windows' takes any date text. The billing form sets its pickers' Text from dates and from
' stored date text, so its pickers are this one, which takes and gives Text as Windows' does.
Friend Class DatePicker
    Inherits DateTimePicker

    Public Overrides Property Text As String
        Get
            Return Value.ToString(CustomFormat)
        End Get
        Set(value As String)
            Me.Value = If(value = "", Date.Now, CDate(value))
        End Set
    End Property
End Class
