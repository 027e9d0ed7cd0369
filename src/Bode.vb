' Shows impedance data as two stacked ZedGraph charts against log frequency, with magnitude on top
' and phase angle below. On load the form takes its size from bodesize and builds each chart from
' the module-level arrays. The experimental series are added only when load_data is set. Both
' charts are then laid out from the client area. Each resize lays them out again and saves the
' size back to bodesize.
Imports ZedGraph

Public Class Bode

    Public Sub New()
        InitializeComponent()
        ' Bode_Resize stores the size for the next window, so it handles Resize only once the
        ' designer has laid out this one.
        AddHandler Me.Resize, AddressOf Bode_Resize
    End Sub

    Private Sub Bode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Size = bodesize

        CreateZGraph(ZGC_Bode_Z)
        ZSetSize()

        CreatePhiGraph(ZGC_Bode_phi)
        PhiSetSize()

        Refresh()
    End Sub

    Private Sub ZSetSize()
        ZGC_Bode_Z.Location = New System.Drawing.Point(10, 10)

        ' With a client area 600 high, this chart spans y 10 to 300 and the phase chart spans y
        ' 310 to 590, leaving 10-pixel margins.
        ZGC_Bode_Z.Size = New System.Drawing.Size(Me.ClientRectangle.Width - 20, Me.ClientRectangle.Height / 2 - 10)
    End Sub

    Private Sub PhiSetSize()

        ZGC_Bode_phi.Location = New System.Drawing.Point(10, Me.ClientRectangle.Height / 2 + 10)

        ZGC_Bode_phi.Size = New System.Drawing.Size(Me.ClientRectangle.Width - 20, Me.ClientRectangle.Height / 2 - 20)
    End Sub

    Private Sub CreateZGraph(ByVal zgc As ZedGraphControl)
        Dim BodePlot As GraphPane

        BodePlot = zgc.GraphPane

        BodePlot.Title.Text = "Bode Plot-Z"
        BodePlot.XAxis.Title.Text = "ln(Frequency in Hz)"
        BodePlot.YAxis.Title.Text = "ln(Abs(Z in ohms))"

        'Theorie
        Dim mycurve As LineItem = BodePlot.AddCurve("Simulated", LNFREQ, LnZAbs, Color.BlueViolet, SymbolType.Square)
        mycurve.Symbol.Fill = New Fill(Color.BlueViolet)

        If load_data Then
            'Messwerte
            Dim mycurve2 As LineItem = BodePlot.AddCurve("Experimental", DataLNFREQ, DataLnZAbs, Color.Crimson, SymbolType.XCross)
            mycurve2.Symbol.Fill = New Fill(Color.Crimson)
        End If

        ' AxisChange rescales both axes to the curves just added, so the plot fits whichever
        ' series are present.
        zgc.AxisChange()
    End Sub

    Private Sub CreatePhiGraph(ByVal zgc As ZedGraphControl)
        Dim BodePlot As GraphPane

        BodePlot = zgc.GraphPane

        BodePlot.Title.Text = "Bode Plot-Angle"
        BodePlot.XAxis.Title.Text = "ln(Frequency in Hz)"
        BodePlot.YAxis.Title.Text = "Angle"

        'Theorie
        Dim mycurve As LineItem = BodePlot.AddCurve("Simulated", LNFREQ, ZPhi, Color.Teal, SymbolType.Square)
        mycurve.Symbol.Fill = New Fill(Color.Teal)

        If load_data Then
            'Messwerte
            Dim mycurve2 As LineItem = BodePlot.AddCurve("Experimental", DataLNFREQ, DataZPhi, Color.Crimson, SymbolType.XCross)
            mycurve2.Symbol.Fill = New Fill(Color.Crimson)
        End If
        zgc.AxisChange()


    End Sub

    Private Sub Bode_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ZSetSize()
        PhiSetSize()

        bodesize = Me.Size
    End Sub

End Class
