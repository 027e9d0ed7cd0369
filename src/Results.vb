Public Class Results

    Public Sub New()
        InitializeComponent()
        ' Results_Resize stores the size for the next window, so it handles Resize only once the
        ' designer has laid out this one.
        AddHandler Me.Resize, AddressOf Results_Resize
    End Sub

    Private Sub Results_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This raises Resize, which fits the plot and stores the size before the graph is built.
        Me.Size = nyquistsize
        Call CreateGraph(ZGC_Nyquist)
        Call SetSize()
    End Sub

    Private Sub CreateGraph(ByVal zgc As ZedGraph.ZedGraphControl)

        Dim data_curve As ZedGraph.LineItem
        Dim fit_curve As ZedGraph.LineItem

        ' Get a reference to the GraphPane
        Dim myPane As ZedGraph.GraphPane = zgc.GraphPane

        ' Set the Titles
        myPane.Title.Text = "Complex Plane Plot"
        myPane.XAxis.Title.Text = "Z-Real (ohm)"
        myPane.YAxis.Title.Text = "-Z-Imaginary (ohm)"

        ' Fit Curve
        fit_curve = myPane.AddCurve("Simulated", ZRe, Minus_ZIm, Drawing.Color.BlueViolet, ZedGraph.SymbolType.Square)

        fit_curve.Symbol.Fill = New ZedGraph.Fill(Drawing.Color.BlueViolet)

        ' Add experimental Data
        If load_data Then
            data_curve = myPane.AddCurve("Experimental", DataZRe, DataMinus_ZIm, Drawing.Color.Teal, ZedGraph.SymbolType.XCross)
            data_curve.Symbol.Fill = New ZedGraph.Fill(Drawing.Color.Teal)

        End If


        ' Make sure the Y axis is rescaled to accommodate actual data
        zgc.AxisChange()


    End Sub

    Private Sub SetSize()
        ' A 10-pixel margin each side: a 717 x 431 client area gives a 697 x 411 plot.
        ZGC_Nyquist.Location = New System.Drawing.Point(10, 10)
        ' Leave a small margin around the outside of the control
        ZGC_Nyquist.Size = New Size(ClientRectangle.Width - 20, _
                                ClientRectangle.Height - 20)
    End Sub

    ''' <summary>
    ''' Keeps the plot filling the window and stores the size so the window reopens at it.
    ''' </summary>
    Private Sub Results_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        SetSize()
        nyquistsize = Me.Size
    End Sub
End Class
