' Plays the jobs of shared/JOBS.md on the forms that the program itself creates, in this process,
' through the handlers that the game calls. Prints one line a test, then "N passed, N failed".
Module Program
    Const All As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
    ReadOnly Game As Assembly = GetType(Fighter.frmMain).Assembly
    ReadOnly Globals As Type = Game.GetType("Fighter.mdlMain")
    Dim Launcher As Fighter.frmMain
    Dim Shown As New List(Of String)
    Dim passed, failed As Integer

    <STAThread>
    Function Main(args As String()) As Integer
        Test("1 start: level dialog, then the status panel and five planes", AddressOf StartsTheGame)
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed > 0, 1, 0)
    End Function

    Sub StartsTheGame()
        Dim app = Activator.CreateInstance(Game.GetType("Fighter.My.MyApplication"), True)
        Run(app, "OnCreateMainForm")
        Launcher = DirectCast(GetM(app, "MainForm"), Fighter.frmMain)
        Answer("btnOK")
        Launcher.Show()
        Check(Shown.Count = 1 AndAlso Shown(0).Contains("المستوى 1"), "level dialog showed: " & String.Join(",", Shown))
        Check(Open(Of Fighter.frmBackground).Single().Visible, "status panel shown")
        Check(Open(Of Fighter.frmPlanes).Count = 5, "planes: " & Open(Of Fighter.frmPlanes).Count)
    End Sub

    Sub Test(name As String, body As Action)
        Try
            body()
            passed += 1
            Console.WriteLine("PASS " & name)
        Catch ex As Exception
            failed += 1
            If TypeOf ex Is TargetInvocationException Then ex = ex.InnerException
            Console.WriteLine("FAIL " & name & ": " & ex.Message)
        End Try
    End Sub

    Sub Check(condition As Boolean, what As String)
        If Not condition Then Throw New Exception(what)
    End Sub

    Function Open(Of T As Form)() As List(Of T)
        Return Application.OpenForms.OfType(Of T)().Where(Function(f) Not f.IsDisposed).ToList()
    End Function

    ' Once the next modal dialog shows, keeps its texts and clicks its given button.
    Sub Answer(button As String)
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick,
            Sub()
                Dim dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.Modal)
                If dialog Is Nothing Then Return
                closer.Dispose()
                Shown.Add(String.Join("|", dialog.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
                DirectCast(GetM(dialog, button), Button).PerformClick()
            End Sub
        closer.Start()
    End Sub

    Function GetM(target As Object, name As String) As Object
        Dim type = If(TypeOf target Is Type, DirectCast(target, Type), target.GetType())
        Dim instance = If(TypeOf target Is Type, Nothing, target)
        Dim p = type.GetProperty(name, All)
        If p IsNot Nothing Then Return p.GetValue(instance, Nothing)
        Return type.GetField(name, All).GetValue(instance)
    End Function

    Sub SetM(target As Object, name As String, value As Object)
        Dim type = If(TypeOf target Is Type, DirectCast(target, Type), target.GetType())
        Dim instance = If(TypeOf target Is Type, Nothing, target)
        type.GetField(name, All).SetValue(instance, value)
    End Sub

    Function Run(target As Object, name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, All).Invoke(target, args)
    End Function
End Module
