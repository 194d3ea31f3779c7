Imports System.IO
Imports System.Reflection

''' <summary>The start of the program, and the start of each new process.</summary>
Public Class ProcessTests

    <Fact>
    Public Sub Start_OpensForm1()
        Dim application = Projecte170.My.MyProject.Application
        ' Calls the protected OnCreateMainForm by reflection, as the application framework does at
        ' start, then reads the non-public MainForm property it sets.
        application.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(application, Nothing)
        Assert.IsType(Of Form1)(application.GetType().GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(application))
    End Sub

    <Fact>
    Public Sub NewProcess_ClearsThePreviousOne_WhoseLogHoldsEachStep()
        Dim first = Start()
        LoadWalls(first, AddressOf PatchA)
        Dim second = Path.Combine(first, "second")
        Directory.CreateDirectory(second)
        WriteWall(Path.Combine(second, "reference.txt"), False)

        ' Opening a reference while points are loaded empties the point lists and labels at once;
        ' the new cloud is read only when Confirm presses Form2's OK.
        Main.OpenReference(Path.Combine(second, "reference.txt"))

        Assert.Equal("-", Main.Label2.Text)
        Assert.Equal(0, cX.Count)
        Confirm()
        ' WriteWall's 40 x 30 grid gives 1200 points.
        Assert.Equal(1200, cX.Count)
        Assert.True(File.Exists(Path.Combine(second, "Project", "PCM_Project_Log.txt")))
        ' The first process's log, closed when the second began.
        Dim log = File.ReadAllLines(Path.Combine(first, "Project", "PCM_Project_Log.txt"))
        ' The first log holds exactly one count line per cloud, in reading order.
        Assert.Equal({"Number of points Reference: 1200", "Number of points Comparated: 1200"}, log.Where(Function(l) l.StartsWith("Number of points")))
        Assert.Contains("Reference point density: " & PointdensityReference, log)
    End Sub
End Class
