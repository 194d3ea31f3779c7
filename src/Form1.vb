''' <summary>
''' The main window. Each button starts one step of the work; the steps themselves are in the
''' modules, which read and write this form's controls.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Asks for a file and returns its name, or Nothing when the dialog is cancelled.
    ''' </summary>
    Private Function ChooseFile(Title As String) As String
        OpenFileDialog1.Title = Title
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Return Nothing
        Return OpenFileDialog1.FileName
    End Function

    ''' <summary>
    ''' Starts a new process: resetprocess, then the log (file number 5) in the project folder,
    ''' RootFold & foldername, which is the chosen file's folder and the project name.
    ''' </summary>
    Friend Sub NewProcess(FileName As String)
        resetprocess()
        RootFold = IO.Path.GetDirectoryName(FileName)
        foldername = "\" & TextBox5.Text
        IO.Directory.CreateDirectory(IO.Path.Combine(RootFold, TextBox5.Text))
        FileClose(5)
        FileOpen(5, RootFold & foldername & "\PCM_" & TextBox5.Text & "_Log.txt", OpenMode.Output)
    End Sub

    ''' <summary>
    ''' Reads the transformation matrix: three lines of four numbers, row r of the 3 x 3 matrix
    ''' and then its translation, into angle(3r) to angle(3r + 2) and tras(r).
    ''' </summary>
    Friend Sub ReadMatrix(FileName As String)
        CSV_FileName6 = FileName
        Dim lines() As String = IO.File.ReadAllLines(CSV_FileName6)
        For row As Integer = 0 To 2
            Dim values() As String = lines(row).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            For col As Integer = 0 To 2
                angle(3 * row + col) = CDbl(values(col))
            Next
            tras(row) = CDbl(values(3))
        Next
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim FileName As String = ChooseFile("Instrumental error file")
        If FileName IsNot Nothing Then OpenInstrumental(FileName)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim FileName As String = ChooseFile("Reference cloud")
        If FileName IsNot Nothing Then OpenReference(FileName)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If RadioButton1.Checked Then
            Dim MatrixName As String = ChooseFile("Transformation matrix")
            If MatrixName Is Nothing Then Exit Sub
            ReadMatrix(MatrixName)
        End If
        Dim FileName As String = ChooseFile("Compared cloud")
        If FileName IsNot Nothing Then OpenCompared(FileName)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim ReferName As String = ChooseFile("Reference vector file (PCM_1_..._Vector_Refer)")
        If ReferName Is Nothing Then Exit Sub
        Dim ComparedName As String = ChooseFile("Compared vector file (PCM_2_..._Vector_Compared)")
        If ComparedName IsNot Nothing Then OpenVectorFiles(ReferName, ComparedName)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim FileName As String = ChooseFile("Differences file (PCM_3_..._Differences)")
        If FileName IsNot Nothing Then OpenDifferences(FileName)
    End Sub

    ''' <summary>
    ''' The instrumental error file: Form2 shows its first line, and its Statistics button reads
    ''' the column set to "Difference".
    ''' </summary>
    Friend Sub OpenInstrumental(FileName As String)
        CSV_FileName2 = FileName
        status = 1
        logbytes2 = 0
        logbytes_st_0 = FileLen(CSV_FileName2)
        readCSVPoints3_2(CSV_FileName2)
    End Sub

    ''' <summary>
    ''' The reference cloud starts a new process; Form2 shows its first line, and its OK button
    ''' reads it.
    ''' </summary>
    Friend Sub OpenReference(FileName As String)
        NewProcess(FileName)
        CSV_Filename1 = FileName
        status = 0
        logbytes2 = 0
        logbytes_st_0 = FileLen(CSV_Filename1)
        readCSVPoints3_2(CSV_Filename1)
    End Sub

    ''' <summary>
    ''' The compared cloud, read after the reference; Form2 shows its first line, and its OK
    ''' button reads it.
    ''' </summary>
    Friend Sub OpenCompared(FileName As String)
        CSV_FileName2 = FileName
        status = 1
        logbytes2 = 0
        logbytes_st_1 = FileLen(CSV_FileName2)
        readCSVPoints3_2(CSV_FileName2)
    End Sub

    ''' <summary>
    ''' The vector files written by the normals step, read back in a new process.
    ''' </summary>
    Friend Sub OpenVectorFiles(ReferName As String, ComparedName As String)
        NewProcess(ReferName)
        CSV_FileName3 = ReferName
        status = 2
        logbytes2 = 0
        logbytes_st_0 = FileLen(CSV_FileName3)
        readCSVPoints3_3(CSV_FileName3)
        CSV_FileName4 = ComparedName
        status = 3
        logbytes2 = 0
        logbytes_st_1 = FileLen(CSV_FileName4)
        readCSVPoints3_3(CSV_FileName4)
        dimensionarmodel()
    End Sub

    ''' <summary>
    ''' The differences file written by the differences step, read back in a new process and
    ''' binned in the grid that the cluster step searches. Its limits come from its differences
    ''' as the differences step computes them.
    ''' </summary>
    Friend Sub OpenDifferences(FileName As String)
        NewProcess(FileName)
        CSV_FileName5 = FileName
        status = 4
        logbytes2 = 0
        logbytes_st_0 = FileLen(CSV_FileName5)
        readCSVPoints4(CSV_FileName5)
        NormalDistribution2()
        dimensionarmodel()
        status = 0
        carregarmodels()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        status = 1
        carregarmodels()
        vectorizing2()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        status = 1
        carregarmodels()
        distance()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' The limits as chosen now: computed, or own limits typed after the differences.
        NormalDistribution2()
        savclusters3()
        buildclusters()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        classification()
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Me.Hide()
        Form3.Show()
    End Sub

    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        FileClose(5)
    End Sub
End Class
