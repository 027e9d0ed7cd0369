' Holds program-wide shared state as Friend fields: two sets of frequency and Z arrays (plain and
' Data-prefixed), an error message, file names, window sizes and a load flag.
Option Strict On
Option Explicit On
Module modglobals

    ''' <summary>
    ''' Fixed cap of 100; nothing here checks the counts against it.
    ''' </summary>
    Friend Const num_freq_limit As Integer = 100 'Maximum number of frequancies
    ''' <summary>
    ''' Both counts start at 0 until assigned elsewhere.
    ''' </summary>
    Friend num_freq As Integer
    Friend Data_num_freq As Integer

    ''' <summary>
    ''' Every array is declared unsized and stays Nothing until some code ReDims it.
    ''' </summary>
    Friend Potential() As Double

    Friend Frequencies() As Double
    Friend Omega() As Double
    Friend LNFREQ() As Double

    Friend ZRe() As Double
    Friend ZIm() As Double
    Friend Minus_ZIm() As Double
    Friend ZAbs() As Double
    Friend LnZAbs() As Double
    Friend ZPhi() As Double

    Friend DataFrequencies() As Double
    Friend DataLNFREQ() As Double

    Friend DataZRe() As Double
    Friend DataZIm() As Double
    Friend DataMinus_ZIm() As Double
    Friend DataZAbs() As Double
    Friend DataLnZAbs() As Double
    Friend DataZPhi() As Double

    Friend ErrorMessage As String

    Friend ResourceFilePathPrefix As String

    Friend savefilename As String
    Friend openfilename As String
    Friend datafilename As String

    Friend bodesize As Size
    Friend nyquistsize As Size
    Friend mainsize As Size

    Friend load_data As Boolean = False

End Module
