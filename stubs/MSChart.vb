' Stand-in for the ActiveX chart AxMSChart20Lib.AxMSChart (MSChart20Lib), a renderer that cannot be
' had here. It keeps ChartData, rows of label and value, and draws each row as a plain labelled bar.
Namespace Global.MSChart20Lib
    Public Enum VtChChartType
        VtChChartType2dBar = 1
        VtChChartType2dLine = 3
        VtChChartType2dArea = 5
    End Enum
End Namespace

Namespace Global.AxMSChart20Lib
    Public Class AxMSChart
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private _data As Object
        Public Property DataSource As Object
        Public Property OcxState As System.Windows.Forms.AxHost.State
        Public Property chartType As MSChart20Lib.VtChChartType

        Public Property ChartData As Object
            Get
                Return _data
            End Get
            Set(ByVal value As Object)
                _data = value
                Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' chartType is stored but never read here: every row is drawn as a bar, whereas the
        ''' MSChart control draws a line or area chart for those types.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            If _data Is Nothing Then Return
            Dim rows As Integer = _data.GetLength(0)
            Dim max As Double = 1
            For i As Integer = 0 To rows - 1
                If CDbl(_data(i, 1)) > max Then max = CDbl(_data(i, 1))
            Next
            Dim slot As Single = Width / rows
            Dim high As Single = Height - 20
            For i As Integer = 0 To rows - 1
                Dim bar As Single = CSng(CDbl(_data(i, 1)) / max * (high - 15))
                e.Graphics.FillRectangle(Brushes.SteelBlue, i * slot + 2, high - bar, slot - 4, bar)
                e.Graphics.DrawString(CStr(_data(i, 1)), Font, Brushes.Black, i * slot, high - bar - 14)
                e.Graphics.DrawString(CStr(_data(i, 0)), Font, Brushes.Black, i * slot, high + 2)
            Next
        End Sub
    End Class
End Namespace
