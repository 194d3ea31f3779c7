Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' What the pipeline tests share: fresh forms, a folder of their own, a wall facing the scanner
''' (the origin) and the program's own steps up to the one a test looks at.
''' </summary>
Friend Module TestData

    ReadOnly Property Main As Form1
        Get
            Return Projecte170.My.MyProject.Forms.Form1
        End Get
    End Property

    ReadOnly Property Columns As Form2
        Get
            Return Projecte170.My.MyProject.Forms.Form2
        End Get
    End Property

    ReadOnly Property Viewer As Form3
        Get
            Return Projecte170.My.MyProject.Forms.Form3
        End Get
    End Property

    ''' <summary>
    ''' New forms, Form1 shown as at start, and an empty folder for the test's files. The state
    ''' that no new process resets is set as a fresh start leaves it.
    ''' </summary>
    Function Start() As String
        Projecte170.My.MyProject.Forms.Form1 = Nothing
        Projecte170.My.MyProject.Forms.Form2 = Nothing
        Projecte170.My.MyProject.Forms.Form3 = Nothing
        ResetVariablesRead()
        CSV_FileName2 = Nothing
        status = 9999
        LimitInferior = 0
        LimitSuperior = 0
        Main.Show()
        Dim folder = Path.Combine(Path.GetTempPath(), "Projecte170Tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Patch A, moved 0.1 towards the scanner.</summary>
    Function PatchA(x As Double, z As Double) As Double
        Return If(x > -3 And x < -1.5 And z > 2 And z < 3.5, -0.1, 0)
    End Function

    ''' <summary>Patch A, and patch B moved 0.15 away from the scanner.</summary>
    Function PatchesAB(x As Double, z As Double) As Double
        Return PatchA(x, z) + If(x > 1 And x < 2.5 And z > 4.5 And z < 6, 0.15, 0)
    End Function

    ''' <summary>
    ''' A wall facing the scanner at y = 20: x from -3.9 to 3.9 and z from 1.1 to 6.9, every 0.2
    ''' (1200 points, none with a coordinate 0), with up to 0.001 of noise. The compared wall
    ''' stands 0.05 further in x and 0.02 in z, moved along y by shift(x, z). columns adds fields
    ''' after X Y Z.
    ''' </summary>
    Sub WriteWall(file As String, compared As Boolean, Optional shift As Func(Of Double, Double, Double) = Nothing, Optional columns As String = "")
        Dim noise As New Random(If(compared, 2, 1))
        Dim lines As New List(Of String)
        For i = 0 To 39
            For j = 0 To 29
                Dim x = -3.9 + 0.2 * i + If(compared, 0.05, 0)
                Dim z = 1.1 + 0.2 * j + If(compared, 0.02, 0)
                Dim y = 20 + (noise.NextDouble() - 0.5) * 0.002 + If(shift Is Nothing, 0, shift(x, z))
                lines.Add(String.Format(Globalization.CultureInfo.InvariantCulture, "{0:0.####} {1:0.#####} {2:0.####}", x, y, z) & columns)
            Next
        Next
        IO.File.WriteAllLines(file, lines)
    End Sub

    ''' <summary>Reads a cloud as the user does: Form2 shows its first line, then OK.</summary>
    Sub Confirm()
        Columns.Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' Writes and loads both walls (the compared one moved by shift), as Button1 and Button2
    ''' with Form2's OK do.
    ''' </summary>
    Sub LoadWalls(folder As String, shift As Func(Of Double, Double, Double))
        WriteWall(Path.Combine(folder, "reference.txt"), False)
        WriteWall(Path.Combine(folder, "compared.txt"), True, shift)
        Main.OpenReference(Path.Combine(folder, "reference.txt"))
        Confirm()
        Main.OpenCompared(Path.Combine(folder, "compared.txt"))
        Confirm()
    End Sub

    ''' <summary>Loads both walls and presses Normals and Differences.</summary>
    Sub RunDifferences(folder As String, shift As Func(Of Double, Double, Double))
        LoadWalls(folder, shift)
        Main.Button5.PerformClick()
        Main.Button6.PerformClick()
    End Sub

    ''' <summary>The project folder: RootFold & foldername.</summary>
    Function ProjectFile(name As String) As String
        Return Path.Combine(RootFold, Main.TextBox5.Text, name)
    End Function

    ''' <summary>The reference points of cluster c (from 0), in PuntosFinales order.</summary>
    Function ClusterPoints(c As Integer) As List(Of Integer)
        Return PuntosFinales.Skip(MLNumberCluster.Take(c).Sum()).Take(MLNumberCluster(c)).ToList()
    End Function

    ''' <summary>Throws while the program still holds the file open.</summary>
    Sub AssertReleased(file As String)
        IO.File.Open(file, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Dispose()
    End Sub

    ''' <summary>Closes the next message box the program shows, as the user's OK does.</summary>
    Sub AnswerNextMessage()
        Dim answer As New Timer With {.Interval = 200}
        AddHandler answer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If f.Modal Then
                                            answer.Stop()
                                            f.Close()
                                        End If
                                    Next
                                End Sub
        answer.Start()
    End Sub
End Module
