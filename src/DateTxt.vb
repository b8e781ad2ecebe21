Namespace Global.DateText
    ''' <summary>
    ''' The program's date box: a date picker whose Text is always the date as yyyy-MM-dd, the form
    ''' the other forms write into SQL and compare as text.
    ''' </summary>
    Public Class DateTxt
        Inherits System.Windows.Forms.DateTimePicker

        Public Event XY_ChangeSelectedValue()

        Public Sub New()
            MyBase.New()
            Me.Format = DateTimePickerFormat.Custom
            Me.CustomFormat = "yyyy-MM-dd"
        End Sub

        Public Overrides Property Text() As String
            Get
                Return Microsoft.VisualBasic.Format(Me.Value, "yyyy-MM-dd")
            End Get
            Set(ByVal value As String)
                Me.Value = CDate(value)
            End Set
        End Property

        Public Property 背景色() As Color
            Get
                Return Me.BackColor
            End Get
            Set(ByVal value As Color)
                Me.BackColor = value
            End Set
        End Property

        Protected Overrides Sub OnValueChanged(ByVal eventargs As System.EventArgs)
            MyBase.OnValueChanged(eventargs)
            RaiseEvent XY_ChangeSelectedValue()
        End Sub
    End Class
End Namespace
