''' <summary>
''' Holds the shared state of the point comparison as public module fields: two coordinate sets,
''' per-patch differences, cluster and export lists, and file-check status codes, all read and
''' written by index across the program. Estadistica takes the mean and sample deviation of the
''' vertical differences in Difyr and shows them in Form1's first two text boxes. Probabilidad reads
''' those boxes back, converting the text to numbers, to give the normal density of averageDif at
''' the shared index n. It stores that density in ProbabilityPatch(n), so Estadistica must run first
''' and both lists must already hold an item at n.
''' </summary>
Module Module1
    'Variables generals
    Public n, m As Integer
    Public myPath As String
    Public logbytes_st_0 As Long
    Public logbytes_st_1 As Long
    Public logbytes2 As Long
    Public numeropunts As Integer
    Public numero As Integer
    Public DimX As Double
    Public DimY As Double
    Public DimZ As Double
    Public amplex As Double
    Public ampley As Double
    Public amplez As Double
    Public redux As Double
    ''' <summary>
    ''' contadomax and refer are jagged arrays with no size here, so every level must be built
    ''' before it is indexed, or access throws a NullReferenceException.
    ''' </summary>
    Public contadomax()()() As Integer
    Public refer()()()() As Integer
    Public xmin As Double
    Public ymin As Double
    Public zmin As Double
    Public Difymin As Double
    Public pointdensity As Double
    Public PointdensityReference As Double
    Public PointdensityCompared As Double
    Public seleccio As Integer
    Public escollits() As Integer
    Public adm As Integer 'variable d'acceptació d'omplert
    Public marc(,) As Double
    Public coco As Integer
    Public coco2 As Integer
    Public HistogramDif() As Integer
    Public amp As Double
    Public mediabin As Integer
    Public mediabintotal As Double
    Public media As Double
    Public desvTipica As Double
    Public desvTipicabin As Double
    Public desvTipicabintotal As Integer
    Public numberpoints As Integer
    Public mediapatch As Double
    Public StdDeviationPatch As Double
    Public foldername As String
    Public RootFold As String
    Public factor1 As Double
    Public cellsize2 As Double
    Public CSV_Filename1 As String
    Public CSV_FileName2 As String
    Public CSV_FileName3 As String
    Public CSV_FileName4 As String
    Public CSV_FileName5 As String
    Public CSV_FileName6 As String
    Public NumberPointsReference As Integer
    Public NumberPointsComparate As Integer
    Public ValidDistance As Boolean
    Public candidat As Integer
    Public DistanciaFinalVertical As Double
    Public DistanciaFinalHorizontal As Double
    Public ang As Double
    Public ang2 As Double
    Public DistanciaTotal As Double
    Public vector_i_ave As Double
    Public vector_j_ave As Double
    Public vector_k_ave As Double
    Public sentit As Double
    Public distanciaFinalTotal As Double
    Public ang2final As Double
    Public cX As New List(Of Double)                              'llista que emmagatema les coordenades del punt (X,Y,Z) del set d'imatges analitzat
    Public cY As New List(Of Double)
    Public cZ As New List(Of Double)
    Public cX2 As New List(Of Double)                              'llista que emmagatema les coordenades del punt (X,Y,Z) del set d'imatges analitzat
    Public cY2 As New List(Of Double)
    Public cZ2 As New List(Of Double)
    Public Difxr As New List(Of Double)                           'llista que collector dels value de dif que se superen un threshold
    Public Difyr As New List(Of Double)
    Public Difzr As New List(Of Double)
    Public Intensity As New List(Of Double)
    Public prop3 As New List(Of Double)
    Public kapa As New List(Of Double)
    Public orien As New List(Of Double)
    Public pend As New List(Of Double)
    Public distancesFinal As Double
    Public myPoints As String()                                   'vector que emmagatema els punts analitzats del primer set
    Public myPoints2 As String()                                  'vector que emmagatema el punt analitzat en el segon set mitjançant CoxTree
    Public LimitInferior As Double
    Public LimitSuperior As Double
    Public distancesH() As Double
    Public distancesV() As Double
    Public distancies_escollides() As Integer
    Public it2 As Integer
    Public PuntosTotalesFinales As Integer
    Public clusterc As Integer
    Public AreaTotal1 As Double
    Public AreaTotal2 As Double
    Public AreaTotal3 As Double
    Public AreaTotal4 As Double
    Public valorinicial As Integer
    Public seleccions As New List(Of Integer)
    Public bseleccio As New List(Of Integer)
    Public ClusterItem As New List(Of Integer)
    Public ClusterNumber As New List(Of Integer)
    Public DiferPatch As New List(Of Double)
    Public averageDif As New List(Of Double)
    Public ProbabilityPatch As New List(Of Double)
    Public Predomini1 As New List(Of Integer)
    Public Predomini2_0 As New List(Of Double)
    Public Predomini2_1 As New List(Of Double)
    Public Predomini2_2 As New List(Of Double)
    Public standart As New List(Of Double)
    Public vectorsigma As Double
    ''' <summary>
    ''' difyneg and difypos start at -1000, so NormalDistribution keeps the first qualifying
    ''' difference if it exceeds -1000. They then hold the largest low-density difference below and
    ''' above the shown mean, and nothing here resets them between runs.
    ''' </summary>
    Public difyneg As Double = -1000
    Public difypos As Double = -1000
    Public accepted1 As New List(Of Boolean)
    Public apte As New List(Of Boolean)
    Public apte2 As New List(Of Boolean)
    Public position As Integer = 0
    Public item2 As New List(Of Integer)
    Public item As New List(Of Integer)
    Public Referencia_NoReferencia As New List(Of Boolean)
    Public vector_i As New List(Of Double)
    Public vector_j As New List(Of Double)
    Public vector_k As New List(Of Double)
    Public temporalr As String
    Public vx() As Double
    Public vy() As Double
    Public vz() As Double
    Public vx1() As Double
    Public vy1() As Double
    Public vz1() As Double
    Public vx2() As Double
    Public vy2() As Double
    Public vz2() As Double


    'Camps cada columna del CSV.
    Public status As Integer = 9999
    '  0: continue
    '  1: end
    '  2: end of Session
    '  3: no es igual
    '  4: Those Files are different
    'Atributs per fitxers
    Public processtatus As Integer = 0
    '   0:Files missing
    '   1: Files identical
    '   2: No corresponding File
    '   11, 12, 13, 14: Information File. The paramenters are different
    '   16: Different number or lines.
    '   18: Columns info. Diferent column
    '   19: Diferent autonumber of points
    '   200: Equal Lines

    Public statusFile As Integer = 0
    ''' <summary>
    ''' nn starts at -1, which is not a valid list index, so it must be changed before it is used to
    ''' index anything.
    ''' </summary>
    Public nn As Integer = -1
    Public R As New List(Of Double)
    Public G As New List(Of Double)
    Public B As New List(Of Double)
    ''' <summary>
    ''' VB array bounds are upper bounds, so CampsFitxers is 3 by 5 by 9 integers (135 cells), all
    ''' zero at start.
    ''' </summary>
    Public CampsFitxers(2, 4, 8) As Integer
    ''' <summary>
    ''' camps(1) holds two elements, indices 0 and 1, by the same upper-bound rule.
    ''' </summary>
    Public camps(1) As Integer
    Public Closest As New List(Of Double)
    Public azimuth As Double
    Public pendent As Double
    Public angle_vectors As New List(Of Double)
    Public angle_points As New List(Of Double)
    Public minimal_distance As New List(Of Double)
    Public media_distance As New List(Of Double)
    Public maxima_distance As New List(Of Double)
    Public sigma_distance As New List(Of Double)
    Public DistancesFinalVerticaln As New List(Of Double)
    Public DistancesFinaln As New List(Of Double)
    Public DistanceFinalHorizontaln As New List(Of Double)
    Public DistanceFinalTotaln As New List(Of Double)
    Public angn As New List(Of Double)
    Public ang2n As New List(Of Double)
    Public PuntosFinales As New List(Of Integer)
    Public ItemFinales As New List(Of Integer)
    Public selecciodist As New List(Of Integer)
    ''' <summary>
    ''' lec holds six values, angle nine and tras three, indices starting at 0.
    ''' </summary>
    Public lec(5) As Double
    Public angle(8) As Double
    Public tras(2) As Double
    Public pxx As New List(Of Double)
    Public pyy As New List(Of Double)
    Public pzz As New List(Of Double)
    Public MLCodi As New List(Of String)
    Public MLPoints As New List(Of Integer)
    Public MLNumberCluster As New List(Of Integer)
    Public MLConfi As New List(Of Double)
    Public MLTotalVolume As New List(Of Double)
    Public MLPositiveVol As New List(Of Double)
    Public MLNegativeVol As New List(Of Double)
    Public MLArea As New List(Of Double)
    Public MLCx As New List(Of Double)
    Public MLCy As New List(Of Double)
    Public MLCz As New List(Of Double)
    Public MLr As New List(Of Double)
    Public MLRrmean As New List(Of Double)
    Public MLRrSigma As New List(Of Double)
    Public MLGrmean As New List(Of Double)
    Public MLGrSigma As New List(Of Double)
    Public MLBrmean As New List(Of Double)
    Public MLBrSigma As New List(Of Double)
    Public MLRcmean As New List(Of Double)
    Public MLRcSigma As New List(Of Double)
    Public MLGcmean As New List(Of Double)
    Public MLGcSigma As New List(Of Double)
    Public MLBcmean As New List(Of Double)
    Public MLBcSigma As New List(Of Double)
    Public MLIrMean As New List(Of Double)
    Public MLIrSigma As New List(Of Double)
    Public MLIcMean As New List(Of Double)
    Public MLIcSigma As New List(Of Double)
    Public MLOrientationSetsRef As New List(Of Double)
    Public MLOrientationSetsCom As New List(Of Double)
    Public MLPredo_1_Mean As New List(Of Double)
    Public MLPredo_1_Sigma As New List(Of Double)
    Public MLPredo_2_Mean As New List(Of Double)
    Public MLPredo_2_Sigma As New List(Of Double)
    Public MLPredo_3_Mean As New List(Of Double)
    Public MLPredo_3_Sigma As New List(Of Double)
    Public MLPredo_4_Mean As New List(Of Double)
    Public MLPredo_4_Sigma As New List(Of Double)
    Public azimr As New List(Of Double)
    Public azimc As New List(Of Double)
    Public dipr As New List(Of Double)
    Public dipc As New List(Of Double)
    Public Vir As New List(Of Double)
    Public Vjr As New List(Of Double)
    Public Vkr As New List(Of Double)
    Public Vic As New List(Of Double)
    Public Vjc As New List(Of Double)
    Public Vkc As New List(Of Double)
    Public MLang_Mean As New List(Of Double)
    Public MLang_Sigma As New List(Of Double)
    Public MLAziRef_Mean As New List(Of Double)
    Public MLAziCom_Mean As New List(Of Double)
    Public MLSloRef_Mean As New List(Of Double)
    Public MLSloCom_Mean As New List(Of Double)
    Public MLAziRef_Sigma As New List(Of Double)
    Public MLAziCom_Sigma As New List(Of Double)
    Public MLSloRef_Sigma As New List(Of Double)
    Public MLSloCom_Sigma As New List(Of Double)
    Public MLCopRef_Mean As New List(Of Double)
    Public MLCopRef_Sigma As New List(Of Double)
    Public MLCopCom_Mean As New List(Of Double)
    Public MLCopCom_Sigma As New List(Of Double)
    Public MLColRef_Mean As New List(Of Double)
    Public MLColRef_Sigma As New List(Of Double)
    Public MLColCom_Mean As New List(Of Double)
    Public MLColCom_Sigma As New List(Of Double)
    Public Rr As New List(Of Integer)
    Public Gr As New List(Of Integer)
    Public Br As New List(Of Integer)
    Public Ir As New List(Of Integer)
    Public Rc As New List(Of Integer)
    Public Gc As New List(Of Integer)
    Public Bc As New List(Of Integer)
    Public Ic As New List(Of Integer)
    Public Pr1 As New List(Of Integer)
    Public Pr2 As New List(Of Integer)
    Public Pr3 As New List(Of Integer)
    Public Pr4 As New List(Of Integer)
    Public Repet_Cluster As Integer = 0
    Public Repet_Difference As Integer = 0
    Public Repet_Vector As Integer = 0
    ''' <summary>
    ''' The Exp arrays have no size and stay Nothing until a ReDim gives them one.
    ''' </summary>
    Public ExpAng() As Double
    Public ExpCx() As Double
    Public ExpCy() As Double
    Public ExpCz() As Double
    Public ExpOrien() As Double
    Public ExpPend() As Double
    Public ExpOrien2() As Double
    Public ExpPend2() As Double
    Public ExpPredo1() As Double
    Public ExpPredo2() As Double
    Public ExpPredo3() As Double
    Public ExpPredo4() As Double
    Public ExpClosest() As Double
    Public ExpMediaDist() As Double
    Public ExpCopRef() As Double
    Public ExpCopcom() As Double
    Public ExpColRef() As Double
    Public ExpColcom() As Double


    ''' <summary>
    ''' Difyr.Average throws InvalidOperationException on an empty list, so Difyr must hold at least
    ''' one difference before this runs. The results go both into the public fields and into the
    ''' text boxes that Probabilidad and NormalDistribution read back.
    ''' </summary>
    Public Sub Estadistica()

        Dim k As Integer = 0

        'mitja
        mediapatch = Difyr.Average

        'desviació standard
        StdDeviationPatch = 0
        ' Squared deviations from the mean accumulate in StdDeviationPatch itself, which was
        ' zeroed just above, so a second call does not add to an earlier sum.
        For k = 0 To Difyr.Count - 1
            StdDeviationPatch = StdDeviationPatch + ((mediapatch - Difyr(k)) ^ 2)

        Next

        ' The sample deviation, divisor Count - 1. With one value it is zero, giving NaN rather
        ' than an exception. Example: differences 1, 2, 3 give mean 2, squared sum 2, 2 / 2, root 1.
        StdDeviationPatch = Math.Sqrt(StdDeviationPatch / (Difyr.Count - 1))

        ' The boxes hold the values rounded to seven decimals, and later readers use those rounded
        ' figures rather than mediapatch and StdDeviationPatch.
        Form1.TextBox1.Text = Format(mediapatch, "0.0000000")
        Form1.TextBox2.Text = Format(StdDeviationPatch, "0.0000000")

    End Sub

    ''' <summary>
    ''' Evaluates the normal density exp(-(x-mean)^2/(2 sigma^2))/(sigma sqrt(2 pi)) with x =
    ''' averageDif(n), the mean from TextBox1 and sigma from TextBox2. Example: mean 0, sigma 1 and
    ''' x 1 give exp(-0.5) = 0.6065 over 2.5066, about 0.242.
    ''' </summary>
    Public Sub Probabilidad()

        Dim parte1, parte2, parte3, parte4, parte5 As Double

        ' The text box strings convert to Double implicitly in this arithmetic, so an empty or
        ' non-numeric box throws InvalidCastException. A deviation of 0 makes the result NaN.
        parte1 = (averageDif(n) - Form1.TextBox1.Text) ^ 2
        parte2 = 2 * (Form1.TextBox2.Text ^ 2)
        parte3 = parte1 / parte2
        parte4 = Math.E ^ (-parte3)
        parte5 = (Form1.TextBox2.Text * Math.Sqrt(2 * Math.PI))
        ' This overwrites an existing item, so ProbabilityPatch must have more than n items or
        ' ArgumentOutOfRangeException is thrown.
        ProbabilityPatch(n) = parte4 / parte5

    End Sub

End Module
