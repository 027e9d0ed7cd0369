' Simulates the electrochemical impedance of a reaction mechanism picked from a list, and loads
' measured impedance data for comparison. One press of the run button does the whole pass in
' order. assign_values parses every box, then generate_frequencies builds log-spaced frequencies.
' A mechanism routine fills the complex Z for each frequency, and calculate_remaining_Z derives
' the real, imaginary, modulus, phase and log arrays. Display_Results, Bode and Results then
' present them. Parameter files hold the control texts one per line, in one fixed order shared by
' the read and write routines.
Imports System.IO
Public Class MIROZO_Main


#Region "variables"
    ''' <summary>
    ''' Set to the combo box index plus one, both when the selection changes and again at each run,
    ''' so index 0 means mechanism 1.
    ''' </summary>
    Private mechanism_number As Integer

    'variables for input paramters   (as in http://onlinelibrary.wiley.com/doi/10.1002/fuce.200600055/full)
    Private min_freq As Double
    Private max_freq As Double
    Private volt As Double
    ''' <summary>
    ''' Each base rate pairs with its slope: a mechanism routine turns k10 and b1 into k1 = k10 *
    ''' Exp(b1 * volt), and likewise for the others, so k10 = 1, b1 = 2 and volt = 0.5 give k1 = e ≈
    ''' 2.718.
    ''' </summary>
    Private k10 As Double
    Private b1 As Double
    Private k20 As Double
    Private b2 As Double
    Private k30 As Double
    Private b3 As Double
    Private k40 As Double
    Private b4 As Double
    Private km10 As Double
    Private bm1 As Double
    Private km20 As Double
    Private bm2 As Double
    Private km30 As Double
    Private bm3 As Double
    Private km40 As Double
    Private bm4 As Double
    ''' <summary>
    ''' Multiplies the angular frequency in the imaginary part of every coverage denominator, so DT1
    ''' and DT2 shrink at lower frequencies as it grows.
    ''' </summary>
    Private tau As Double
    ''' <summary>
    ''' Held in farads: assign_values multiplies the entered microfarad value by 1.0E-06.
    ''' </summary>
    Private Cd As Double
    Private RSol As Double

    'some constants
    Private k1 As Double
    Private k2 As Double
    Private k3 As Double
    Private k4 As Double
    Private km1 As Double
    Private km2 As Double
    Private km3 As Double
    Private Theta1SS As Double
    Private Theta2SS As Double
    ''' <summary>
    ''' Every mechanism routine uses this as the real, frequency-independent part of ZfInv.
    ''' </summary>
    Private RtInv As Double

    ''' <summary>
    ''' Multiplies every rate term that enters RtInv and ZfInv.
    ''' </summary>
    Const F As Double = 96500

    ''' <summary>
    ''' Cleared by assign_values on any parse failure and set back to True by btn_run_Click after it
    ''' shows the message, so each run starts out valid.
    ''' </summary>
    Private proceed As Boolean = True

    ''' <summary>
    ''' Fixed at num_freq_limit + 1 elements while the mechanism loops index up to num_freq - 1, so
    ''' num_freq must stay within that size. DT1 and DT2 hold the complex coverage responses, ZfInv
    ''' the faradaic admittance and Z the total impedance.
    ''' </summary>
    Private Zf(num_freq_limit), ZfInv(num_freq_limit), Z(num_freq_limit), DT1(num_freq_limit), DT2(num_freq_limit) As Complex

    Private line_name As String

#End Region

    '========================================

    Private Sub MIROZO_Main_Load(sender As Object, e As EventArgs) _
    Handles MyBase.Load
        'Form resizing
        Me.Size = mainsize
        ' Bode and Results get fixed sizes here, before draw_graphs first shows them.
        Bode.Size = New System.Drawing.Size(470, 610)
        Results.Size = New System.Drawing.Size(400, 300)

        'Find the full path dependent on IDE or standalone

        If System.Diagnostics.Debugger.IsAttached = True Then
            ' Under the debugger the resources folder is looked up two levels above the startup
            ' folder, and outside it next to the executable. mech_*.jpg and mirozo.pdf are both
            ' loaded from this prefix.
            ResourceFilePathPrefix = Path.GetFullPath(Path.Combine(Application.StartupPath, "..", "..", "resources") & Path.DirectorySeparatorChar)
        Else
            ResourceFilePathPrefix = Path.Combine(Application.StartupPath, "resources") & Path.DirectorySeparatorChar
        End If

        'initializations
        initialize_parameters()
        ' Everything beyond the mechanism list stays hidden until
        ' CB_mechanisms_SelectedIndexChanged makes it visible.
        lbl_2.Visible = False
        lbl_3.Visible = False
        lbl_4.Visible = False
        TC_param.Visible = False     'Tab Control
        btn_run.Visible = False
        RTB_Data.Visible = False
        btn_copy.Visible = False
        btn_clear.Visible = False
        ' Setting Checked raises CB_load_data_CheckedChanged when the value changes, which enables
        ' the data button and sets load_data.
        CB_load_data.Checked = True
        ' Selecting index 0 raises CB_mechanisms_SelectedIndexChanged, so the first mechanism's
        ' picture and boxes appear at start-up; this must follow the hiding above, since that
        ' handler shows the controls again.
        CB_mechanisms.SelectedIndex = 0

    End Sub

    '========================================

    Private Sub initialize_parameters()

        ' Numbers are assigned to Text by implicit conversion, so 1.0 shows as 1.
        TB_minFreq.Text = 1.0E-05                   'min freq in Hz
        TB_maxFreq.Text = 1470000.0                 'max freq in Hz
        N_numFreq.Value = 50                        'number of frequencies
        TB_Volt.Text = 1.0                          'potential in Volts
        TB_RSol.Text = 10                           'Rsol in Ohms; roughly Ru in paper
        TB_Cdl.Text = 1                             'Cdl in microF; needs to be scaled by factor 1E-06

        txt_K10.Text = 2.78E-08
        txt_Km10.Text = 1.0E-07
        txt_K20.Text = 1.0E-12
        txt_Km20.Text = 2.0E-07
        txt_b1.Text = 16.8889
        txt_bm1.Text = -1.0
        txt_b2.Text = 12.6667
        txt_bm2.Text = -2.0
        txt_Tau.Text = 1.0E-09

        'for some mechanisms, below values are not required, but have to be set as dummy values nevertheless to avoid run-time errors
        txt_K30.Text = 1.0E-12
        txt_Km30.Text = 3.98E-11
        txt_K40.Text = 4.0E-07
        txt_Km40.Text = 4.0E-07
        txt_b3.Text = 0.0
        txt_bm3.Text = -3.0
        txt_b4.Text = 4.0
        txt_bm4.Text = -4.0

    End Sub

    '========================================

    Private Sub CB_mechanisms_SelectedIndexChanged _
    (ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CB_mechanisms.SelectedIndexChanged

        ' Each case loads that mechanism's picture, hides every parameter box through
        ' hide_parameters and shows only the boxes its formulas read; cases 7 to 10 reuse the
        ' mech_6 picture.
        mechanism_number = CB_mechanisms.SelectedIndex + 1
        ' Kept so the picture replaced below can be disposed; when Case Else leaves the picture in
        ' place it is the same object and stays alive.
        Dim previous_image As System.Drawing.Image = PB_mechanism.Image

        Select Case mechanism_number
            Case 1
                PB_mechanism.Image = System.Drawing.Image.FromFile(ResourceFilePathPrefix & "mech_1.jpg")
                hide_parameters()
                txt_K10.Visible = True
                txt_K20.Visible = True
                txt_b1.Visible = True
                txt_b2.Visible = True
            Case 2
                PB_mechanism.Image = System.Drawing.Image.FromFile(ResourceFilePathPrefix & "mech_2.jpg")
                hide_parameters()
                txt_K10.Visible = True
                txt_K20.Visible = True
                txt_b1.Visible = True
                txt_b2.Visible = True
                txt_Km10.Visible = True
                txt_bm1.Visible = True
            Case 3
                PB_mechanism.Image = System.Drawing.Image.FromFile(ResourceFilePathPrefix & "mech_3.jpg")
                hide_parameters()
                txt_K10.Visible = True
                txt_K20.Visible = True
                txt_b1.Visible = True
                txt_b2.Visible = True
                txt_Km10.Visible = True
                txt_bm1.Visible = True
            Case 4
                PB_mechanism.Image = System.Drawing.Image.FromFile(ResourceFilePathPrefix & "mech_4.jpg")
                hide_parameters()
                txt_K10.Visible = True
                txt_K20.Visible = True
                txt_b1.Visible = True
                txt_b2.Visible = True
            Case 5
                PB_mechanism.Image = System.Drawing.Image.FromFile(ResourceFilePathPrefix & "mech_5.jpg")
                hide_parameters()
                txt_K10.Visible = True
                txt_K20.Visible = True
                txt_b1.Visible = True
                txt_b2.Visible = True
            Case 6
                PB_mechanism.Image = System.Drawing.Image.FromFile(ResourceFilePathPrefix & "mech_6.jpg")
                hide_parameters()
                txt_K10.Visible = True
                txt_K20.Visible = True
                txt_K30.Visible = True
                txt_b1.Visible = True
                txt_b2.Visible = True
                txt_b3.Visible = True
            Case 7
                PB_mechanism.Image = System.Drawing.Image.FromFile(ResourceFilePathPrefix & "mech_6.jpg")
                hide_parameters()
                txt_K10.Visible = True
                txt_K20.Visible = True
                txt_K30.Visible = True
                txt_K40.Visible = True
                txt_b1.Visible = True
                txt_b2.Visible = True
                txt_b3.Visible = True
                txt_b4.Visible = True
            Case 8
                PB_mechanism.Image = System.Drawing.Image.FromFile(ResourceFilePathPrefix & "mech_6.jpg")
                hide_parameters()
                txt_K10.Visible = True
                txt_K20.Visible = True
                txt_K30.Visible = True
                txt_K40.Visible = True
                txt_b1.Visible = True
                txt_b2.Visible = True
                txt_b3.Visible = True
                txt_b4.Visible = True
            Case 9
                PB_mechanism.Image = System.Drawing.Image.FromFile(ResourceFilePathPrefix & "mech_6.jpg")
                hide_parameters()
                txt_K10.Visible = True
                txt_K20.Visible = True
                txt_K30.Visible = True
                txt_K40.Visible = True
                txt_b1.Visible = True
                txt_b2.Visible = True
                txt_b3.Visible = True
                txt_b4.Visible = True
            Case 10
                PB_mechanism.Image = System.Drawing.Image.FromFile(ResourceFilePathPrefix & "mech_6.jpg")
                hide_parameters()
                txt_K10.Visible = True
                txt_K20.Visible = True
                txt_K30.Visible = True
                txt_K40.Visible = True
                txt_b1.Visible = True
                txt_b2.Visible = True
                txt_b3.Visible = True
                txt_b4.Visible = True
            Case Else
                MessageBox.Show("unknown mechanism selected")
        End Select
        ' The image replaced above is released, and with it its file.
        If previous_image IsNot Nothing AndAlso previous_image IsNot PB_mechanism.Image Then previous_image.Dispose()

        ' These are shown for any index, including one that reached Case Else.
        lbl_2.Visible = True
        lbl_3.Visible = True
        lbl_4.Visible = True
        TC_param.Visible = True     'Tab Control
        btn_run.Visible = True
        RTB_Data.Visible = True
        btn_copy.Visible = True
        btn_clear.Visible = True

    End Sub

    '========================================

    Private Sub btn_clear_Click _
    (ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btn_clear.Click

        ' Clears the text output and closes both graph forms; the computed arrays keep their
        ' values.
        RTB_Data.Clear()
        Results.Close()
        Bode.Close()

    End Sub

    '========================================

    Private Sub btn_copy_Click _
    (ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btn_copy.Click

        ' Copies the whole text, header included, to the clipboard as comma-separated lines.
        RTB_Data.SelectAll()
        RTB_Data.Copy()

    End Sub

    '========================================

    Private Sub btn_run_Click _
    (ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btn_run.Click

        ' The graph forms are closed first and shown again by draw_graphs once the new arrays are
        ' filled.
        Results.Close()
        Bode.Close()

        RTB_Data.Clear()

        ' Must come first: it parses every input and sets num_freq, which the ReDim lines and
        ' every loop below depend on.
        assign_values()

        If proceed = False Then
            MessageBox.Show(ErrorMessage)
            proceed = True          'resetting for next time...
            Exit Sub
        End If

        'making sure the arrays frequencies etc. have the right size
        ReDim Preserve ZRe(num_freq - 1), ZIm(num_freq - 1), Minus_ZIm(num_freq - 1), Frequencies(num_freq - 1)
        ReDim Preserve ZAbs(num_freq - 1), ZPhi(num_freq - 1), LNFREQ(num_freq - 1), LnZAbs(num_freq - 1), Omega(num_freq - 1)
        ' Data arrays are trimmed or grown to Data_num_freq, the count set by Btn_load_data_Click;
        ' a count of 0 leaves them empty.
        ReDim Preserve DataZRe(Data_num_freq - 1), DataZIm(Data_num_freq - 1), DataMinus_ZIm(Data_num_freq - 1), DataFrequencies(Data_num_freq - 1)
        ReDim Preserve DataZAbs(Data_num_freq - 1), DataZPhi(Data_num_freq - 1), DataLNFREQ(Data_num_freq - 1), DataLnZAbs(Data_num_freq - 1)
        ' Fills Frequencies, Omega and LNFREQ, so it runs after the ReDim and before the mechanism
        ' routine, which reads Omega.
        generate_frequencies()

        ' Read again here from the combo box; only mechanisms 1 to 6 have a calculation routine
        ' below.
        mechanism_number = CB_mechanisms.SelectedIndex + 1

        Select Case mechanism_number
            Case 1
                mechanism_01()
            Case 2
                mechanism_02()
            Case 3
                mechanism_03()
            Case 4
                mechanism_04()
            Case 5
                mechanism_05()
            Case 6
                mechanism_06()
            Case Else
                MessageBox.Show("unknown mechanism selected")
        End Select

        ' Derives all display arrays from Z for whichever mechanism ran.
        calculate_remaining_Z()

        Display_Results()

        draw_graphs()

    End Sub

    '========================================

    Private Sub ExitToolStripMenuItem1_Click _
    (ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ExitToolStripMenuItem1.Click

        Me.Close()

    End Sub

    '========================================

    Private Sub AboutMIROZOToolStripMenuItem2_Click _
    (ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles AboutMIROZOToolStripMenuItem2.Click

        ' Shows the About box without blocking the main form.
        AboutBox.Visible = True

    End Sub

    '========================================

    Private Sub HelpToolStripMenuItem2_Click _
    (ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles HelpToolStripMenuItem2.Click

        Dim documentationfilename As String = ResourceFilePathPrefix & "mirozo.pdf"
        ' The PDF opens in the program associated with .pdf files. Where the platform refuses to
        ' open a document itself (Mono throws Win32Exception), xdg-open is handed the same path.
        Try
            System.Diagnostics.Process.Start(documentationfilename)
        Catch ex As System.ComponentModel.Win32Exception
            System.Diagnostics.Process.Start("xdg-open", """" & documentationfilename & """")
        End Try

    End Sub

    '========================================

    Private Sub OpenToolStripMenuItem1_Click _
    (ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles OpenToolStripMenuItem1.Click

        ' On OK the chosen path goes into the shared openfilename, which read_param_values opens;
        ' a cancelled dialog leaves the fields unchanged.
        If OFD_paramfile.ShowDialog() = DialogResult.OK Then
            openfilename = OFD_paramfile.FileName
            read_param_values()
        End If

    End Sub

    '========================================

    Private Sub SaveToolStripMenuItem1_Click _
    (ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles SaveToolStripMenuItem1.Click

        ' A cancelled dialog saves nothing, not even to the file chosen last time.
        If SFD_paramfile.ShowDialog() = DialogResult.OK Then
            savefilename = SFD_paramfile.FileName
        Else
            savefilename = ""
        End If

        If (savefilename = "") Then
            MessageBox.Show("Please use a valid file name")
            Exit Sub
        End If

        ' An existing file is removed first, so one that cannot be deleted is reported and nothing
        ' is written.
        If File.Exists(savefilename) = True Then
            Try
                File.Delete(savefilename)
            Catch ex As Exception
                MessageBox.Show("File " & savefilename & " exists and cannot be deleted")
                Exit Sub
            End Try
        End If

        ' Creates the file anew at savefilename and writes every control's text.
        write_param_values()

    End Sub

    '========================================

    Private Sub draw_graphs()

        ' Called last in btn_run_Click, after all arrays are filled.
        Bode.Show()
        Results.Show()

    End Sub

#Region "mechanisms"

    ''' <summary>
    ''' Two-step mechanism with one coverage. Theta1SS is the steady share k1 / (k1 + k2), so k1 = 1
    ''' and k2 = 3 give 0.25. For each frequency DT1 divides a real constant by k1 + k2 +
    ''' i·tau·omega, and F * k1 * DT1 is subtracted from RtInv. Unlike the other routines it leaves
    ''' ZRe and ZIm to calculate_remaining_Z.
    ''' </summary>
    Private Sub mechanism_01()


        k1 = k10 * Math.Exp(b1 * volt)
        k2 = k20 * Math.Exp(b2 * volt)

        'Both the surface concentrations are related by...  1 = Theta1 + Theta2
        Theta1SS = k1 / (k1 + k2)    ' Theta1SS (steady state)

        RtInv = F * b1 * k2 * Theta1SS           '1/Rt (double prec)

        For i As Integer = 0 To num_freq - 1
            Dim den As New Complex(k1 + k2, tau * Omega(i))
            DT1(i) = (b1 - b2) * k2 * Theta1SS / den
            ZfInv(i) = RtInv - F * k1 * DT1(i)
            ' The double-layer admittance i·omega·Cd is added to the faradaic admittance, the sum
            ' inverted and RSol added in series; as omega grows the Cd term dominates and Z tends
            ' to RSol. The other mechanisms combine Z the same way.
            Z(i) = RSol + 1 / (ZfInv(i) + New Complex(0, Omega(i) * Cd))
        Next

    End Sub

    '========================================


    Private Sub mechanism_02()

        ' Adds the back step km1 to mechanism_01: Theta1SS = k1 / (k1 + km1 + k2), so 1 / (1 + 1 +
        ' 2) = 0.25, and the same sum is the real part of every denominator.
        k1 = k10 * Math.Exp(b1 * volt)
        km1 = km10 * Math.Exp(bm1 * volt)

        k2 = k20 * Math.Exp(b2 * volt)

        Theta1SS = k1 / (k1 + km1 + k2)

        RtInv = F * (b1 * k1 * (1 - Theta1SS) - bm1 * km1 * Theta1SS)        '1/Rt (double prec)
        ' numerator equals RtInv / F minus b2 * k2 * Theta1SS.
        Dim numerator As Double = b1 * k1 * (1 - Theta1SS) - bm1 * km1 * Theta1SS - b2 * k2 * Theta1SS

        For i As Integer = 0 To num_freq - 1
            Dim den As New Complex(k1 + km1 + k2, tau * Omega(i))
            DT1(i) = numerator / den
            ZfInv(i) = RtInv - F * (k1 + km1) * DT1(i)
            Z(i) = RSol + 1 / (ZfInv(i) + New Complex(0, Omega(i) * Cd))

            ZRe(i) = Z(i).Re
            ZIm(i) = Z(i).Im
        Next

    End Sub

    '========================================

    Private Sub mechanism_03()

        k1 = k10 * Math.Exp(b1 * volt)
        km1 = km10 * Math.Exp(bm1 * volt)

        k2 = k20 * Math.Exp(b2 * volt)

        ' Theta1SS here does not involve k2: k1 = 3 and km1 = 1 give 0.75. The k2 term of RtInv,
        ' b2 * k2 * Theta1SS * (1 - Theta1SS), is largest at Theta1SS = 0.5.
        Theta1SS = k1 / (k1 + km1)
        RtInv = F * ((b1 - bm1) * km1 * Theta1SS + b2 * k2 * Theta1SS * (1 - Theta1SS))        '1/Rt (double prec)
        'So here the steady state feedback coverage incorporates barrier potential dependence and also electrocatalytical potential dependence
        Dim numerator As Double

        numerator = (b1 - bm1) * km1 * Theta1SS
        For i As Integer = 0 To num_freq - 1
            Dim den As New Complex(k1 + km1, tau * Omega(i))
            DT1(i) = numerator / den
            ' The multiplier of DT1 equals k1 + km1 + k2 * (2 * Theta1SS - 1), so it reduces to k1
            ' + km1 when Theta1SS is 0.5.
            ZfInv(i) = RtInv - F * (k1 + km1 - k2 + 2 * k2 * Theta1SS) * DT1(i)
            Z(i) = RSol + 1 / (ZfInv(i) + New Complex(0, Omega(i) * Cd))
            ZRe(i) = Z(i).Re
            ZIm(i) = Z(i).Im
        Next

    End Sub

    '========================================

    Private Sub mechanism_04()

        'E + M L
        'L + 2M ==> L2 + E

        k1 = k10 * Math.Exp(b1 * volt)

        k2 = k20 * Math.Exp(b2 * volt)

        ' Positive root of k2 * θ² + k1 * θ - k1 = 0, which needs k2 nonzero; k1 = k2 = 1 gives
        ' (-1 + √5) / 2 ≈ 0.618.
        Theta1SS = (-k1 + ((k1 * k1 + 4 * k1 * k2) ^ 0.5)) / (2 * k2)

        RtInv = F * b1 * k1 * (1 - Theta1SS)        '1/Rt (double prec)

        Dim Const2 As Double
        Const2 = (b1 - b2) * k2 * Theta1SS * Theta1SS

        For i = 0 To num_freq - 1
            ' The real part k1 + 2 * k2 * Theta1SS is the derivative of that steady equation with
            ' respect to θ; in the example above it is 1 + 2 * 0.618 ≈ 2.236.
            Dim den As New Complex(k1 + 2 * k2 * Theta1SS, tau * Omega(i))
            DT1(i) = Const2 / den
            ZfInv(i) = RtInv - F * k1 * DT1(i)
            Z(i) = RSol + 1 / (ZfInv(i) + New Complex(0, Omega(i) * Cd))
            ZRe(i) = Z(i).Re
            ZIm(i) = Z(i).Im
        Next

    End Sub

    '========================================

    Private Sub mechanism_05()

        k1 = k10 * Math.Exp(b1 * volt)

        k2 = k20 * Math.Exp(b2 * volt)

        ' Theta1SS is the ratio k1 / k2, so k1 = 1 and k2 = 4 give 0.25, which puts the loop's
        ' real denominator at 1 + 4 - 2 = 3.
        Theta1SS = k1 / k2

        RtInv = F * b1 * k1 * (1 - Theta1SS)        '1/Rt (double prec)

        Dim Const2 As Double
        Const2 = (b1 - b2) * k1 * (1 - Theta1SS)

        For i = 0 To num_freq - 1
            Dim den As New Complex(k1 + k2 - 2 * k2 * Theta1SS, tau * Omega(i))
            DT1(i) = Const2 / den
            ZfInv(i) = RtInv - F * k1 * DT1(i)
            Z(i) = RSol + 1 / (ZfInv(i) + New Complex(0, Omega(i) * Cd))
            ZRe(i) = Z(i).Re
            ZIm(i) = Z(i).Im
        Next

    End Sub

    '========================================

    Private Sub mechanism_06()

        k1 = k10 * Math.Exp(b1 * volt)
        k2 = k20 * Math.Exp(b2 * volt)
        k3 = k30 * Math.Exp(b3 * volt)


        ' Steady coverages of two intermediates: with k1 = k2 = k3 = 1 both Theta1SS and Theta2SS
        ' are 1/3, leaving 1/3 as the free share that enters Const3.
        Theta1SS = (k1 * k3) / (k1 * k2 + k2 * k3 + k3 * k1)

        Theta2SS = (Theta1SS * k2) / k3
        RtInv = F * (b1 + b2) * k2 * Theta1SS        '1/Rt (double prec)

        ' The two coverage responses satisfy den·DT1 + Const2·DT2 = Const3 and Const4·DT1 +
        ' den2·DT2 = Const5. The loop solves this pair by elimination, DT1 first and DT2 from it.
        Dim Const2, Const3, Const4, Const5 As Double
        Const2 = k1
        Const3 = b1 * k1 * (1 - Theta1SS - Theta2SS) - b2 * k2 * Theta1SS
        Const4 = -k2
        Const5 = (b2 - b3) * k2 * Theta1SS

        For i = 0 To num_freq - 1
            Dim den As New Complex(k1 + k2, tau * Omega(i))
            Dim den2 As New Complex(k3, tau * Omega(i))

            DT1(i) = (Const3 * den2 - Const2 * Const5) / (den * den2 - Const2 * Const4)
            DT2(i) = (Const5 - Const4 * DT1(i)) / den2

            ' Both coverages feed back into the admittance, DT1 through k1 - k2 and DT2 through
            ' k1.
            ZfInv(i) = RtInv - F * ((k1 - k2) * DT1(i) + k1 * DT2(i))
            Z(i) = RSol + 1 / (ZfInv(i) + New Complex(0, Omega(i) * Cd))
            ZRe(i) = Z(i).Re
            ZIm(i) = Z(i).Im
        Next

    End Sub

#End Region

    '========================================

    Private Sub calculate_remaining_Z()

        ' ZPhi uses Atan of the ratio, so it lies between -π/2 and π/2 radians. Example: Z = 3 -
        ' 4i gives Minus_ZIm 4, ZAbs 5, ZPhi ≈ -0.927 and LnZAbs ≈ 1.609.
        For i = 0 To num_freq - 1

            ZRe(i) = Z(i).Re
            ZIm(i) = Z(i).Im
            Minus_ZIm(i) = -ZIm(i)
            ZAbs(i) = Math.Sqrt((ZRe(i) ^ 2) + (ZIm(i) ^ 2))
            ZPhi(i) = Math.Atan(ZIm(i) / ZRe(i))
            LnZAbs(i) = Math.Log(ZAbs(i))

        Next i

    End Sub

    '========================================

    Private Sub assign_values()

        ' Every field is tried, so one message names all bad entries at once; parsed values go
        ' straight into the fields, and a failed TryParse leaves its field at 0.
        ErrorMessage = "Invalid Input. Please check the following: "

        If (Double.TryParse(TB_Volt.Text, volt) = False) Then
            ErrorMessage &= " Volt "
            proceed = False
        End If
        If (Double.TryParse(TB_minFreq.Text, min_freq) = False) Then
            ErrorMessage &= " Min_Freq "
            proceed = False
        End If
        If (Double.TryParse(TB_maxFreq.Text, max_freq) = False) Then
            ErrorMessage &= " Max_Freq "
            proceed = False

        End If
        ' Taken from the numeric control, whose value needs no parsing.
        num_freq = Convert.ToInt32(N_numFreq.Value)
        If (Double.TryParse(TB_RSol.Text, RSol) = False) Then
            ErrorMessage &= " RSol "
            proceed = False
        End If
        If (Double.TryParse(TB_Cdl.Text, Cd) = False) Then
            ErrorMessage &= " Cd "
            proceed = False
        Else
            ' Parsed again and scaled from microfarads to farads: an entry of 1 gives 1.0E-06.
            Cd = Double.Parse(TB_Cdl.Text) * 1.0E-06
        End If

        If (Double.TryParse(txt_K10.Text, k10) = False) Then
            ErrorMessage &= " k10 "
            proceed = False
        End If
        If (Double.TryParse(txt_Km10.Text, km10) = False) Then
            ErrorMessage &= " km10 "
            proceed = False
        End If

        If (Double.TryParse(txt_K20.Text, k20) = False) Then
            ErrorMessage &= " k20 "
            proceed = False
        End If
        If (Double.TryParse(txt_Km20.Text, km20) = False) Then
            ErrorMessage &= " km20 "
            proceed = False
        End If

        If (Double.TryParse(txt_b1.Text, b1) = False) Then
            ErrorMessage &= " b1 "
            proceed = False
        End If
        If (Double.TryParse(txt_bm1.Text, bm1) = False) Then
            ErrorMessage &= " bm1 "
            proceed = False
        End If

        If (Double.TryParse(txt_b2.Text, b2) = False) Then
            ErrorMessage &= " b2 "
            proceed = False
        End If
        If (Double.TryParse(txt_bm2.Text, bm2) = False) Then
            ErrorMessage &= " bm2 "
            proceed = False
        End If


        If (Double.TryParse(txt_K30.Text, k30) = False) Then
            ErrorMessage &= " k30 "
            proceed = False
        End If
        If (Double.TryParse(txt_Km30.Text, km30) = False) Then
            ErrorMessage &= " km30 "
            proceed = False
        End If


        If (Double.TryParse(txt_K40.Text, k40) = False) Then
            ErrorMessage &= " k40 "
            proceed = False
        End If
        If (Double.TryParse(txt_Km40.Text, km40) = False) Then
            ErrorMessage &= " km40 "
            proceed = False
        End If

        If (Double.TryParse(txt_b3.Text, b3) = False) Then
            ErrorMessage &= " b3 "
            proceed = False
        End If
        If (Double.TryParse(txt_bm3.Text, bm3) = False) Then
            ErrorMessage &= " bm3 "
            proceed = False
        End If

        If (Double.TryParse(txt_b4.Text, b4) = False) Then
            ErrorMessage &= " b4 "
            proceed = False
        End If
        If (Double.TryParse(txt_bm4.Text, bm4) = False) Then
            ErrorMessage &= " bm4 "
            proceed = False
        End If

        If (Double.TryParse(txt_Tau.Text, tau) = False) Then
            ErrorMessage &= " Tau "
            proceed = False
        End If

    End Sub

    '========================================

    Private Sub hide_parameters()
        ' Hides all sixteen rate and slope boxes so each mechanism case can show only its own;
        ' txt_Tau is left as it is.
        txt_K10.Visible = False
        txt_K20.Visible = False
        txt_K30.Visible = False
        txt_K40.Visible = False
        txt_Km10.Visible = False
        txt_Km20.Visible = False
        txt_Km30.Visible = False
        txt_Km40.Visible = False
        txt_b1.Visible = False
        txt_b2.Visible = False
        txt_b3.Visible = False
        txt_b4.Visible = False
        txt_bm1.Visible = False
        txt_bm2.Visible = False
        txt_bm3.Visible = False
        txt_bm4.Visible = False
    End Sub

    '========================================

    Private Sub generate_frequencies()
        'generate a log-step sequence of frequency points (in Hz)

        Dim i As Integer
        ' The step factor is the (num_freq - 1)th root of max_freq / min_freq, so each point is a
        ' fixed ratio above the last and the last lands on max_freq up to rounding. The defaults,
        ' 1.0E-05 to 1470000 with 50 points, give about 1.690 per step. With one point the loop
        ' does not run and only min_freq is produced; equal limits give a factor of 1.
        Dim scale As Double = max_freq / min_freq
        scale = Math.Log10(scale) / (num_freq - 1)
        scale = 10 ^ scale
        Dim fact As Double = min_freq
        Frequencies(0) = min_freq
        Omega(0) = 2 * Math.PI * Frequencies(0)
        LNFREQ(0) = Math.Log(Frequencies(0))
        For i = 1 To num_freq - 1
            ' Each point multiplies the previous one, so rounding accumulates across the steps.
            fact = fact * scale
            Frequencies(i) = fact
            LNFREQ(i) = Math.Log(Frequencies(i))
            Omega(i) = 2 * Math.PI * Frequencies(i)
        Next i

    End Sub

    '========================================

    Private Sub Display_Results()
        'display results in TextBox

        Dim i As Integer
        Dim str(6) As String
        ' Writes a header and one comma-separated row per frequency, repeating the potential in
        ' every row; numbers are formatted by ToString in the current culture.
        RTB_Data.Text = "Potential,Frequency,ZRe,Minus_ZIm,ZIm,ZAbs,ZPhi"
        RTB_Data.Text &= Environment.NewLine
        For i = 0 To num_freq - 1

            str(0) = volt.ToString
            str(1) = Frequencies(i).ToString
            str(2) = ZRe(i).ToString
            str(3) = Minus_ZIm(i).ToString
            str(4) = ZIm(i).ToString
            str(5) = ZAbs(i).ToString
            str(6) = ZPhi(i).ToString

            RTB_Data.Text &= String.Join(",", str)
            RTB_Data.Text &= Environment.NewLine
        Next i
    End Sub

    '========================================

    Private Sub write_param_values()
        ' Writes 24 lines in a fixed order: the mechanism index, potential, frequency limits and
        ' count, RSol and Cdl, then the forward pairs, the backward pairs and Tau.
        ' read_param_values reads the same order, so a change here must be mirrored there.
        Dim FOUT As StreamWriter = New StreamWriter(savefilename)
        FOUT.WriteLine(CB_mechanisms.SelectedIndex.ToString)
        FOUT.WriteLine(TB_Volt.Text)
        FOUT.WriteLine(TB_minFreq.Text)
        FOUT.WriteLine(TB_maxFreq.Text)
        FOUT.WriteLine(N_numFreq.Value.ToString)
        FOUT.WriteLine(TB_RSol.Text)
        FOUT.WriteLine(TB_Cdl.Text)
        FOUT.WriteLine(txt_K10.Text)
        FOUT.WriteLine(txt_b1.Text)
        FOUT.WriteLine(txt_K20.Text)
        FOUT.WriteLine(txt_b2.Text)
        FOUT.WriteLine(txt_K30.Text)
        FOUT.WriteLine(txt_b3.Text)
        FOUT.WriteLine(txt_K40.Text)
        FOUT.WriteLine(txt_b4.Text)
        FOUT.WriteLine(txt_Km10.Text)
        FOUT.WriteLine(txt_bm1.Text)
        FOUT.WriteLine(txt_Km20.Text)
        FOUT.WriteLine(txt_bm2.Text)
        FOUT.WriteLine(txt_Km30.Text)
        FOUT.WriteLine(txt_bm3.Text)
        FOUT.WriteLine(txt_Km40.Text)
        FOUT.WriteLine(txt_bm4.Text)
        FOUT.WriteLine(txt_Tau.Text)
        FOUT.Close()
    End Sub

    '========================================

    Private Sub read_param_values()
        Dim LINEIN As StreamReader = New StreamReader(openfilename)
        'read parameter values from file
        Try
            ' Setting SelectedIndex raises CB_mechanisms_SelectedIndexChanged, which shows the
            ' picture and boxes for the stored mechanism before their values are filled in.
            CB_mechanisms.SelectedIndex = CInt(LINEIN.ReadLine())
            TB_Volt.Text = LINEIN.ReadLine()            'reads potential range parameters from file
            TB_minFreq.Text = LINEIN.ReadLine()         'reads frequency range parameters from file
            TB_maxFreq.Text = LINEIN.ReadLine()
            ' Setting Value raises N_numFreq_ValueChanged, which updates num_freq. Any exception
            ' in this block stops reading, and the controls already set keep their new texts.
            N_numFreq.Value = Double.Parse(LINEIN.ReadLine())
            TB_RSol.Text = LINEIN.ReadLine()                 'reads SDC parameters from file
            TB_Cdl.Text = LINEIN.ReadLine()
            txt_K10.Text = LINEIN.ReadLine()          'reads rate constants parameters from file
            txt_b1.Text = LINEIN.ReadLine()
            txt_K20.Text = LINEIN.ReadLine()          'reads rate constants parameters from file
            txt_b2.Text = LINEIN.ReadLine()
            txt_K30.Text = LINEIN.ReadLine()          'reads rate constants parameters from file
            txt_b3.Text = LINEIN.ReadLine()
            txt_K40.Text = LINEIN.ReadLine()          'reads rate constants parameters from file
            txt_b4.Text = LINEIN.ReadLine()
            txt_Km10.Text = LINEIN.ReadLine()         'reads rate constants parameters from file
            txt_bm1.Text = LINEIN.ReadLine()
            txt_Km20.Text = LINEIN.ReadLine()
            txt_bm2.Text = LINEIN.ReadLine()
            txt_Km30.Text = LINEIN.ReadLine()
            txt_bm3.Text = LINEIN.ReadLine()
            txt_Km40.Text = LINEIN.ReadLine()
            txt_bm4.Text = LINEIN.ReadLine()
            txt_Tau.Text = LINEIN.ReadLine()
        Catch ex As Exception
            MessageBox.Show("Problem with input file, Please ensure that all values are there")
            LINEIN.Close()
            Exit Sub
        End Try
        LINEIN.Close()
    End Sub

    '========================================



    ''' <summary>
    ''' Stores the size, as Bode and Results do, so the Load handler keeps the designed size.
    ''' </summary>
    Private Sub MIROZO_Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        mainsize = Me.Size
    End Sub

    ''' <summary>
    ''' Keeps num_freq in step with the control between runs as well; assign_values reads it again
    ''' before each calculation.
    ''' </summary>
    Private Sub N_numFreq_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles N_numFreq.ValueChanged
        num_freq = Convert.ToInt32(N_numFreq.Value)

    End Sub

    Private Sub CB_load_data_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CB_load_data.CheckedChanged
        ' The button and the load_data flag always change together.
        If CB_load_data.Checked = True Then
            Btn_load_data.Enabled = True
            load_data = True
        Else
            Btn_load_data.Enabled = False
            load_data = False
        End If
    End Sub

    ''' <summary>
    ''' Reads a file whose first line is a header and whose other lines start with frequency, real
    ''' part and imaginary part separated by commas; any further fields are ignored.
    ''' </summary>
    Private Sub Btn_load_data_Click(sender As System.Object, e As System.EventArgs) Handles Btn_load_data.Click
        Dim INLINE, fields() As String
        Dim i As Integer
        ' The previous file name is cleared even if the dialog is then cancelled.
        txt_load_data.Clear()
        If OFD_load_data.ShowDialog() = DialogResult.OK Then
            datafilename = OFD_load_data.FileName
            txt_load_data.Text = datafilename

            ' The text box now lists the loaded file, header line first, in place of any
            ' simulation results.
            RTB_Data.Clear()

            'code below to print out and count data numbers

            lbl_4.Text = "4. Data Values"
            Dim LINEIN As StreamReader = New StreamReader(datafilename)
            ' A line that fails to parse is reported, as in read_param_values, and the lines before it
            ' are kept. Finally closes the file either way.
            Try
                RTB_Data.Text &= LINEIN.ReadLine()  ' prints first line (assumes first line is header line)
                RTB_Data.Text &= Environment.NewLine
                ' An empty file or one with only a header never enters the loop, so Data_num_freq
                ' becomes 0.
                i = 0
                While LINEIN.Peek() > -1
                    INLINE = LINEIN.ReadLine()
                    ' Each line grows the arrays to i + 1 elements, so they hold the lines read, however many.
                    ReDim Preserve DataFrequencies(i), DataZRe(i), DataZIm(i), DataMinus_ZIm(i)
                    ReDim Preserve DataZAbs(i), DataZPhi(i), DataLNFREQ(i), DataLnZAbs(i)
                    fields = INLINE.Split(","c)
                    DataFrequencies(i) = Double.Parse(fields(0))
                    DataZRe(i) = Double.Parse(fields(1))
                    DataZIm(i) = Double.Parse(fields(2))
                    DataMinus_ZIm(i) = -DataZIm(i)
                    ' The Bode values, as generate_frequencies and calculate_remaining_Z give them for
                    ' the simulated data.
                    DataLNFREQ(i) = Math.Log(DataFrequencies(i))
                    DataZAbs(i) = Math.Sqrt((DataZRe(i) ^ 2) + (DataZIm(i) ^ 2))
                    DataZPhi(i) = Math.Atan(DataZIm(i) / DataZRe(i))
                    DataLnZAbs(i) = Math.Log(DataZAbs(i))
                    i = i + 1
                    RTB_Data.Text &= INLINE & Environment.NewLine
                End While
                Data_num_freq = i
                MessageBox.Show("Number of data points = " & Data_num_freq.ToString & "  ")
            Catch ex As Exception
                ' When the failure comes after the arrays were grown, they hold one element more
                ' than the lines kept; btn_run_Click's ReDim to Data_num_freq - 1 drops that
                ' partly filled element.
                Data_num_freq = i
                MessageBox.Show("Problem with input file, Please ensure that all values are there")
            Finally
                LINEIN.Close()
            End Try

        End If
    End Sub

End Class
