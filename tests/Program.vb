' Plays the game on the forms that the program itself creates, in this process, through the
' handlers that the game calls. Prints one line a test, then "N passed, N failed".
Module Program
    ''' <summary>
    ''' Public, non-public, instance and shared members are all searched, because the game's
    ''' handlers, controls and state fields are reached by name and most are not public.
    ''' </summary>
    Const All As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
    ReadOnly Game As Assembly = GetType(Fighter.frmMain).Assembly
    ''' <summary>
    ''' The module type holding the game's shared state; Field reads and writes it with no instance,
    ''' as shared members.
    ''' </summary>
    ReadOnly Globals As Type = Game.GetType("Fighter.mdlMain")
    ''' <summary>
    ''' Set only by StartsTheGame; Main stops with exit code 1 if it stays Nothing, because every
    ''' later test drives this form.
    ''' </summary>
    Dim Launcher As Fighter.frmMain
    Dim passed, failed As Integer
    ''' <summary>
    ''' Set after the last test so that the ProcessExit handler can tell a normal end from the game
    ''' ending the program in the middle of a test.
    ''' </summary>
    Dim finished As Boolean

    ''' <summary>
    ''' Forms, timers and modal dialogs need a single-threaded apartment.
    ''' </summary>
    <STAThread>
    Function Main(args As String()) As Integer
        ' Child mode: given "end <way>", the process only runs EndBy and returns its result as the
        ' exit code; EndsProgram starts the program this way.
        If args.Length = 2 AndAlso args(0) = "end" Then Return EndBy(args(1))
        ' Must run first, because it creates the launcher that all the other tests use.
        Test("start: level dialog, then the status panel and five planes", AddressOf StartsTheGame)
        If Launcher Is Nothing Then Return 1
        ' If game code ends the process during a test, a failure is printed and the process is
        ' killed, so no summary line appears.
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() If Not finished Then Console.WriteLine("FAIL the program ended during a test") : Process.GetCurrentProcess().Kill()
        Test("planes fly sideways by type, fall by speed and grow", AddressOf PlanesFly)
        Test("planes: size held at 200, re-entry above the screen from their own side", AddressOf PlanesReenter)
        Test("arrows move the launcher 12 px, a left-button drag moves it", AddressOf LauncherMoves)
        Test("launcher kept half on screen at both edges", AddressOf LauncherEdges)
        Test("Space, Ctrl and a mouse release fire from alternate sides; rockets rise and go", AddressOf Shoots)
        Test("no shot with no rockets left", AddressOf NoRocketsNoShot)
        Test("a hit explodes the plane, scores, brings in a waiting plane; the explosion ends", AddressOf Hits)
        Test("hit box: middle half of the plane, 10 px above it, not near the top", AddressOf HitBoxEdges)
        Test("level clear adds the bonus, shows level 2 and starts it", AddressOf ClearsLevel)
        Test("game over: OK replays the level, Exit ends the program", AddressOf GameOver)
        Test("no game over while a rocket is in flight", AddressOf NoGameOverInFlight)
        Test("Up/Down change the speed by 10 within 200..800", AddressOf Speed)
        Test("menu on the launcher: Restart, Sound, Exit", AddressOf Menu)
        ' Ending the program is tried in a child process so that this runner keeps going.
        Test("Escape ends the program", Sub() Check(EndsProgram("escape"), "still running"))
        Test("status panel figures, drag by lblLeft and lblLevel, Exit label", AddressOf StatusPanel)
        Test("sounds for a shot and a hit while Sound is on, none when off", AddressOf Sounds)
        finished = True
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed > 0, 1, 0)
    End Function

    Sub StartsTheGame()
        ' The application object is created through its non-public constructor, and
        ' OnCreateMainForm is invoked directly instead of running the application, so no framework
        ' message loop starts; MainForm then holds the form it built.
        Dim app = Activator.CreateInstance(Game.GetType("Fighter.My.MyApplication"), True)
        Run(app, "OnCreateMainForm")
        Launcher = DirectCast(GetM(app, "MainForm"), Fighter.frmMain)
        Check(Launcher Is GetM(GetM(Game.GetType("Fighter.My.MyProject"), "Forms"), "frmMain"), "main form is not My.Forms.frmMain")
        ' The level dialog opens while the launcher is being shown; Dialog closes it with btnOK
        ' and returns its texts.
        Dim shown = Dialog("btnOK", AddressOf Launcher.Show)
        Check(shown IsNot Nothing AndAlso shown.Contains("المستوى 1"), "level dialog: " & shown)
        Check(Open(Of Fighter.frmBackground).Single().Visible, "status panel shown")
        Check(Open(Of Fighter.frmPlanes).Count = 5, "planes: " & Open(Of Fighter.frmPlanes).Count)
    End Sub

    ''' <summary>
    ''' Mid-game values: at speed 400 one tick grows planeSize from 100 to 100.5 with a form half as
    ''' tall as wide, drops the plane 1 px, and moves it 5 px right for type 2 or 5 px left for type
    ''' 1.
    ''' </summary>
    Sub PlanesFly()
        Fresh(1)
        Field("mySpeed") = 400
        ' The same plane is reused, so its location and size are set again on each pass.
        For Each type In {2, 1}
            Dim plane = Planes()(1)
            plane.Location = New Point(500, 100)
            SetM(plane, "planeSize", 100)
            SetM(plane, "planeType", type)
            Tick("tmrPlane_Tick")
            Check(GetM(plane, "planeSize") = 100.5 AndAlso plane.Size = New Size(100, 50), "size " & plane.Size.ToString())
            Check(plane.Location = New Point(If(type = 2, 505, 495), 101), "type " & type & " at " & plane.Location.ToString())
        Next
    End Sub

    ''' <summary>
    ''' The planes are placed just beyond 1.2 and -0.2 of the screen width; one tick must bring each
    ''' back to Top -49 at the opposite side, and clamp 199.9 growing by 0.5 to exactly 200.
    ''' </summary>
    Sub PlanesReenter()
        Fresh(1)
        Field("mySpeed") = 400
        Dim width As Integer = Field("myMaxWidth")
        Dim right = Planes()(1), left = Planes()(2)
        SetM(right, "planeType", 2)
        right.Location = New Point(width * 1.2 + 10, 100)
        SetM(left, "planeType", 1)
        left.Location = New Point(-width * 0.2 - 10, 100)
        Dim big = Planes()(3)
        big.Location = New Point(100, 100)
        SetM(big, "planeSize", 199.9)
        Tick("tmrPlane_Tick")
        Check(right.Top = -49 AndAlso right.Left < width / 4, "rightward plane back at " & right.Location.ToString())
        Check(left.Top = -49 AndAlso left.Left > width - 20, "leftward plane back at " & left.Location.ToString())
        Check(GetM(big, "planeSize") = 200 AndAlso big.Width = 200, "size " & GetM(big, "planeSize"))
    End Sub

    ''' <summary>
    ''' Each arrow moves 12 px: 200 to 188, then 188 to 212; the drag from x 10 to x 40 inside the
    ''' picture moves it 30 more, to 242.
    ''' </summary>
    Sub LauncherMoves()
        Fresh(1)
        Launcher.Location = New Point(200, Launcher.Top)
        Key(Keys.Left)
        Check(Launcher.Left = 188, "after Left: " & Launcher.Left)
        Key(Keys.Right)
        Key(Keys.Right)
        Check(Launcher.Left = 212, "after Right: " & Launcher.Left)
        Dim picture = DirectCast(GetM(Launcher, "PicHunter"), Control)
        ' Control's protected On* methods raise the events, so the handlers the game attached run
        ' as for real input.
        Raise(picture, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        Raise(picture, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 40, 10, 0))
        Check(Launcher.Left = 242, "after drag: " & Launcher.Left)
    End Sub

    ''' <summary>
    ''' Starting 5 px inside an edge, a 12 px step would pass it by 7; the launcher must stop
    ''' exactly at the edge. For a width of 100, leftmost is -50: -45 would go to -57 and is held at
    ''' -50.
    ''' </summary>
    Sub LauncherEdges()
        Fresh(1)
        Dim leftmost = CInt(-Launcher.Width / 2), rightmost = CInt(Field("myMaxWidth") - Launcher.Width / 2)
        Launcher.Location = New Point(leftmost + 5, Launcher.Top)
        Key(Keys.Left)
        Check(Launcher.Left = leftmost, "left edge: " & Launcher.Left)
        Launcher.Location = New Point(rightmost - 5, Launcher.Top)
        Key(Keys.Right)
        Check(Launcher.Left = rightmost, "right edge: " & Launcher.Left)
    End Sub

    ''' <summary>
    ''' ReStart leaves 70 rockets, so three shots from three inputs leave 67; the first and third
    ''' come from one side and the second from the other.
    ''' </summary>
    Sub Shoots()
        Fresh(1)
        Key(Keys.Space)
        Key(Keys.ControlKey)
        Raise(GetM(Launcher, "PicHunter"), "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        Check(Rockets().Count = 3 AndAlso Field("myTotalRockets") = 67, "rockets " & Rockets().Count & ", left " & Field("myTotalRockets"))
        Check(Label("lblMissiles").Text.EndsWith(" 67"), "panel: " & Label("lblMissiles").Text)
        Dim first As Form = Rockets()(1), second As Form = Rockets()(2)
        Check(first.Left <> second.Left AndAlso first.Left = Rockets()(3).Left, "sides " & first.Left & ", " & second.Left)
        Dim y = first.Top
        ' Each rocket tick raises every rocket 8 px.
        Tick("tmrRocket_Tick")
        Check(first.Top = y - 8, "rose to " & first.Top)
        ' Putting the rocket just past the top makes the next tick remove it from the collection
        ' and dispose it.
        first.Top = -1
        Tick("tmrRocket_Tick")
        Check(Rockets().Count = 2 AndAlso first.IsDisposed, "past the top, still there")
    End Sub

    Sub NoRocketsNoShot()
        Fresh(1)
        Field("myTotalRockets") = 0
        Key(Keys.Space)
        Check(Rockets().Count = 0 AndAlso Field("myTotalRockets") = 0, "fired with none left")
    End Sub

    ''' <summary>
    ''' The rocket tip at (450, 320) lies inside the 100 by 50 plane at (400, 300). The expected
    ''' score, for a myMaxHeight of 768, is Int(418 / 768 * 50) = 27, times 20 = 540.
    ''' </summary>
    Sub Hits()
        Fresh(1)
        Dim plane = Target()
        Dim rocket = Fire(450, 320)
        Tick("tmrMain_Tick")
        Dim score = Int((Field("myMaxHeight") - 350) / Field("myMaxHeight") * 50) * 20
        Check(plane.IsDisposed AndAlso rocket.IsDisposed AndAlso Rockets().Count = 0, "plane or rocket left")
        Check(Planes().Count = 5 AndAlso Field("myRemainEnemies") = 4, "waiting plane not brought in")
        Check(Field("myLevelScore") = score AndAlso Label("lblScore").Text.EndsWith(" " & score), "score " & Label("lblScore").Text)
        Check(Label("lblEnemy").Text.EndsWith(" 9"), "enemies " & Label("lblEnemy").Text)
        ' Explosion forms are kept in a collection on the launcher; the main tick drops those
        ' whose own timer has finished them.
        Dim explosions = DirectCast(GetM(Launcher, "myExplodesCollection"), Collection)
        Dim explosion As Form = explosions(1)
        Check(explosion.Location = New Point(400, 300) AndAlso explosion.Visible, "explosion at " & explosion.Location.ToString())
        Run(explosion, "tmrExplode_Tick", explosion, EventArgs.Empty)
        Tick("tmrMain_Tick")
        Check(explosions.Count = 0 AndAlso explosion.IsDisposed, "explosion stays after " & explosion.Text)
    End Sub

    ''' <summary>
    ''' The plane spans x 400..500 and y 300..350. Only x 426 and y 291 count as hits: x 424 and 476
    ''' lie outside the middle half (425..475), y 289 is more than 10 px above the top, y 351 is
    ''' below the bottom, and y 15 is a point near the top of the screen.
    ''' </summary>
    Sub HitBoxEdges()
        For Each tip In {New Point(426, 320), New Point(424, 320), New Point(476, 320), New Point(450, 291),
                         New Point(450, 289), New Point(450, 351), New Point(450, 15)}
            Fresh(1)
            Dim plane = Target()
            ' The near-top case moves the plane to y 0, so the tip at y 15 lies inside it.
            If tip.Y = 15 Then plane.Location = New Point(400, 0)
            Fire(tip.X, tip.Y)
            Tick("tmrMain_Tick")
            Dim expected = tip.X = 426 OrElse tip.Y = 291
            Check(plane.IsDisposed = expected, "tip " & tip.ToString() & If(expected, " missed", " hit"))
        Next
    End Sub

    Sub ClearsLevel()
        Fresh(1)
        Dim plane = Target()
        ' The collection is keyed by each form's Tag, so removal uses the Tag and the form is
        ' disposed separately; only the target plane stays.
        For Each other In Planes().Cast(Of Form)().Where(Function(f) f IsNot plane).ToList()
            Planes().Remove(other.Tag)
            other.Dispose()
        Next
        ' With no waiting planes and one plane left, the hit clears the level.
        Field("myRemainEnemies") = 0
        Fire(450, 320)
        Dim levelScore = Int((Field("myMaxHeight") - 350) / Field("myMaxHeight") * 50) * 20
        Dim shown = Dialog("btnOK", Sub() Tick("tmrMain_Tick"))
        Check(shown IsNot Nothing AndAlso shown.Contains("المستوى 2"), "level dialog: " & shown)
        ' The total is a bonus of 1000, the level score, and 100 for each of the 69 rockets left
        ' after one shot; with the 540 example this gives 8440.
        Check(Field("myTotalScore") = 1000 + levelScore + 69 * 100, "score " & Field("myTotalScore"))
        Check(Field("myLevel") = 2 AndAlso Field("myTotalRockets") = 60 AndAlso Field("myEnemies") = 15, "level 2 not started")
        Check(Field("mySpeed") >= 300 AndAlso Field("mySpeed") <= 500 AndAlso Planes().Count = 5, "speed " & Field("mySpeed"))
    End Sub

    ''' <summary>
    ''' Level 2 with no rockets left: the main tick opens the game-over dialog, and OK must restart
    ''' level 2 with 60 rockets and five planes.
    ''' </summary>
    Sub GameOver()
        Fresh(2)
        Field("myTotalRockets") = 0
        Dim shown = Dialog("btnOK", Sub() Tick("tmrMain_Tick"))
        Check(shown IsNot Nothing AndAlso shown.Contains("إنتهى"), "game over dialog: " & shown)
        Check(Field("myLevel") = 2 AndAlso Field("myTotalRockets") = 60 AndAlso Planes().Count = 5, "level not replayed")
        Check(EndsProgram("gameover"), "Exit did not end the program")
    End Sub

    ''' <summary>
    ''' The rocket count drops to zero only after a shot, so one rocket is still in flight; no
    ''' dialog may open, and Dialog then returns Nothing.
    ''' </summary>
    Sub NoGameOverInFlight()
        Fresh(1)
        Key(Keys.Space)
        Field("myTotalRockets") = 0
        Dim shown = Dialog("btnOK", Sub() Tick("tmrMain_Tick"))
        Check(shown Is Nothing AndAlso Rockets().Count = 1, "game over with a rocket in flight")
    End Sub

    Sub Speed()
        Fresh(1)
        ' Each case is (start, key, expected); the last two show the 800 ceiling (795 up) and the
        ' 200 floor (205 down).
        For Each c In {(500, Keys.Up, 510), (510, Keys.Down, 500), (795, Keys.Up, 800), (205, Keys.Down, 200)}
            Field("mySpeed") = c.Item1
            Key(c.Item2)
            Check(Field("mySpeed") = c.Item3 AndAlso Label("lblSpeed").Text.EndsWith(" " & c.Item3), c.Item1 & " " & c.Item2.ToString() & " gave " & Field("mySpeed"))
        Next
    End Sub

    ''' <summary>
    ''' The menu must belong to the launcher picture's ContextMenu; Restart is checked by its reset
    ''' of rockets from 3 to 70, and Sound by toggling both the check mark and playSound.
    ''' </summary>
    Sub Menu()
        Fresh(1)
        Dim picture = DirectCast(GetM(Launcher, "PicHunter"), Control)
        Dim restart = DirectCast(GetM(Launcher, "mnuRestart"), MenuItem), sound = DirectCast(GetM(Launcher, "mnuSound"), MenuItem)
        Check(picture.ContextMenu IsNot Nothing AndAlso picture.ContextMenu.MenuItems.Contains(restart), "no menu on the launcher")
        Field("myTotalRockets") = 3
        restart.PerformClick()
        Check(Field("myTotalRockets") = 70, "Restart: rockets " & Field("myTotalRockets"))
        sound.PerformClick()
        Check(Not sound.Checked AndAlso Not Field("playSound"), "Sound still on")
        sound.PerformClick()
        Check(sound.Checked AndAlso Field("playSound"), "Sound still off")
        Check(EndsProgram("menu"), "Exit did not end the program")
    End Sub

    ''' <summary>
    ''' No restart is done first: the globals are set directly and RefreshData must show them, with
    ''' the score as total plus level score, 100 + 20 = 120.
    ''' </summary>
    Sub StatusPanel()
        Dim values = {("myLevel", 3), ("myEnemies", 7), ("myTotalRockets", 42), ("mySpeed", 450), ("myTotalScore", 100), ("myLevelScore", 20)}
        For Each v In values
            Field(v.Item1) = v.Item2
        Next
        Dim form = Panel()
        form.RefreshData()
        Dim texts = {Label("lblLevel"), Label("lblEnemy"), Label("lblMissiles"), Label("lblSpeed"), Label("lblScore")}.Select(Function(l) l.Text)
        Check(String.Join("|", texts) = "المستوى : 3|الأعداء : 7|القذائف : 42|السرعة : 450|الدرجة : 120", String.Join("|", texts))
        ' Pressing at (10, 5) and moving to (14, 9) on either label must move the whole panel by
        ' (4, 4).
        For Each grip In {Label("lblLeft"), Label("lblLevel")}
            Dim start = form.Location
            Raise(grip, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 5, 0))
            Raise(grip, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 14, 9, 0))
            Raise(grip, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 14, 9, 0))
            Check(form.Location = start + New Size(4, 4), grip.Name & " drag: " & form.Location.ToString())
        Next
        ' Restores a normal level-1 state for the tests that follow.
        Fresh(1)
        Check(EndsProgram("label"), "Exit label did not end the program")
    End Sub

    ''' <summary>
    ''' The players are cleared so that only a sound the game plays during this test recreates them;
    ''' a stream over 44 bytes is more than a bare WAV header.
    ''' </summary>
    Sub Sounds()
        Fresh(1)
        SetM(Launcher, "missilePlayer", Nothing)
        Target()
        Fire(450, 320)
        Dim missile = DirectCast(GetM(Launcher, "missilePlayer"), System.Media.SoundPlayer)
        Check(missile IsNot Nothing AndAlso missile.Stream.Length > 44, "no Rocket sound")
        SetM(Launcher, "explosionPlayer", Nothing)
        Tick("tmrMain_Tick")
        Dim explosion = DirectCast(GetM(Launcher, "explosionPlayer"), System.Media.SoundPlayer)
        Check(explosion IsNot Nothing AndAlso explosion.Stream.Length > 44, "no Explode sound")
        Field("playSound") = False
        SetM(Launcher, "missilePlayer", Nothing)
        Key(Keys.Space)
        ' playSound is turned back on before the check, so later tests start with sound on.
        Field("playSound") = True
        Check(GetM(Launcher, "missilePlayer") Is Nothing, "sound played while off")
    End Sub

    ' Runs in a child process: starts the game, ends it one way, and returns only if it did not end.
    Function EndBy(way As String) As Integer
        StartsTheGame()
        Hold()
        Select Case way
            Case "escape" : Key(Keys.Escape)
            Case "menu" : DirectCast(GetM(Launcher, "mnuExit"), MenuItem).PerformClick()
            Case "label" : Raise(Label("Label1"), "OnClick", EventArgs.Empty)
            Case "gameover"
                Field("myTotalRockets") = 0
                Dialog("btnExit", Sub() Tick("tmrMain_Tick"))
        End Select
        Return 3
    End Function

    Function EndsProgram(way As String) As Boolean
        ' Runs this same test assembly under mono with the "end" arguments; a child that is still
        ' running after 60 seconds is killed and counts as not ended.
        Dim child = Process.Start(New ProcessStartInfo("mono", """" & Assembly.GetExecutingAssembly().Location & """ end " & way) With {.UseShellExecute = False})
        If child.WaitForExit(60000) Then Return child.ExitCode = 0
        child.Kill()
        Return False
    End Function

    ' Restarts the given level through the game's ReStart, with the timers held so only the test moves things.
    Sub Fresh(level As Integer)
        ' The level is set before ReStart so that it builds that level; the score is cleared so
        ' each test scores from zero.
        Field("myLevel") = level
        Field("myTotalScore") = 0
        Run(Launcher, "ReStart")
        Hold()
    End Sub

    ''' <summary>
    ''' Tests invoke the timer handlers themselves, so the real timers must not fire between steps.
    ''' </summary>
    Sub Hold()
        For Each name In {"tmrMain", "tmrPlane", "tmrRocket"}
            DirectCast(GetM(Launcher, name), Timer).Enabled = False
        Next
    End Sub

    Sub Tick(handler As String)
        Run(Launcher, handler, Launcher, EventArgs.Empty)
        ' Held again in case the handler just run enabled a timer.
        Hold()
    End Sub

    Sub Key(code As Keys)
        ' The KeyDown handler is called directly, so focus does not matter.
        Run(Launcher, "frmMain_KeyDown", Launcher, New KeyEventArgs(code))
    End Sub

    ' Puts the first plane at (400, 300), 100 by 50, and the others far above the screen.
    Function Target() As Fighter.frmPlanes
        ' The other planes are moved far off screen so that no rocket can hit them.
        For Each plane As Form In Planes()
            plane.Location = New Point(-1000, -1000)
        Next
        Dim first As Fighter.frmPlanes = Planes()(1)
        first.Location = New Point(400, 300)
        first.Size = New Size(100, 50)
        Return first
    End Function

    ' Fires a rocket with Space and puts its tip (top centre) at the given point.
    Function Fire(x As Integer, y As Integer) As Form
        Key(Keys.Space)
        ' The collection is 1-based, so the item at Count is the rocket just fired.
        Dim rocket As Form = Rockets()(Rockets().Count)
        ' Integer division centres the rocket on x; its top edge is placed at y.
        rocket.Location = New Point(x - rocket.Width \ 2, y)
        Return rocket
    End Function

    Function Planes() As Collection
        Return DirectCast(GetM(Launcher, "myPlanesCollection"), Collection)
    End Function

    Function Rockets() As Collection
        Return DirectCast(GetM(Launcher, "myRocketsCollection"), Collection)
    End Function

    Function Label(name As String) As Control
        Return DirectCast(GetM(Panel(), name), Control)
    End Function

    Function Panel() As Fighter.frmBackground
        Return DirectCast(GetM(Launcher, "myBackground"), Fighter.frmBackground)
    End Function

    ''' <summary>
    ''' Globals is a Type, so GetM and SetM read and write these shared fields with no instance.
    ''' </summary>
    Property Field(name As String) As Object
        Get
            Return GetM(Globals, name)
        End Get
        Set(value As Object)
            SetM(Globals, name, value)
        End Set
    End Property

    Sub Raise(target As Object, method As String, e As EventArgs)
        ' The protected On* method is found on Control itself and invoked on the target, so
        ' subclasses and labels work alike.
        GetType(Control).GetMethod(method, All).Invoke(target, {e})
    End Sub

    Sub Test(name As String, body As Action)
        Try
            body()
            passed += 1
            Console.WriteLine("PASS " & name)
        Catch ex As Exception
            failed += 1
            ' Reflection wraps the exception thrown by the invoked code; one level is unwrapped so
            ' that the game's or Check's own message is printed.
            If TypeOf ex Is TargetInvocationException Then ex = ex.InnerException
            Console.WriteLine("FAIL " & name & ": " & ex.Message)
        End Try
    End Sub

    Sub Check(condition As Boolean, what As String)
        If Not condition Then Throw New Exception(what)
    End Sub

    Function Open(Of T As Form)() As List(Of T)
        ' Disposed forms are filtered out in case OpenForms still lists them.
        Return Application.OpenForms.OfType(Of T)().Where(Function(f) Not f.IsDisposed).ToList()
    End Function

    ' Runs the action; a modal dialog that it opens is closed by its given button. Returns the
    ' dialog's texts, or Nothing when none opened.
    Function Dialog(button As String, action As Action) As String
        Dim shown As String = Nothing
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick,
            Sub()
                Dim open = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.Modal)
                If open Is Nothing Then Return
                closer.Stop()
                shown = String.Join("|", open.Controls.Cast(Of Control)().Select(Function(c) c.Text))
                Dim clicked = DirectCast(GetM(open, button), Button)
                ' An unclickable button is reported through the returned text, and the dialog is
                ' aborted so that the action can return.
                If clicked.CanSelect Then clicked.PerformClick() Else shown = button & " cannot be clicked" : open.DialogResult = DialogResult.Abort
            End Sub
        closer.Start()
        action()
        ' Disposed so that it cannot catch a dialog opened later by another test.
        closer.Dispose()
        Return shown
    End Function

    Function GetM(target As Object, name As String) As Object
        Dim type = If(TypeOf target Is Type, DirectCast(target, Type), target.GetType())
        Dim instance = If(TypeOf target Is Type, Nothing, target)
        ' Properties are tried before fields; for a Type target both are read with no instance, as
        ' shared members.
        Dim p = type.GetProperty(name, All)
        If p IsNot Nothing Then Return p.GetValue(instance, Nothing)
        Return type.GetField(name, All).GetValue(instance)
    End Function

    Sub SetM(target As Object, name As String, value As Object)
        Dim type = If(TypeOf target Is Type, DirectCast(target, Type), target.GetType())
        Dim field = type.GetField(name, All)
        ' Convert.ChangeType lets callers pass an Integer or Double literal for a field of another
        ' numeric type; Nothing stays Nothing for reference-typed fields such as the sound
        ' players.
        field.SetValue(If(TypeOf target Is Type, Nothing, target), Convert.ChangeType(value, field.FieldType))
    End Sub

    Function Run(target As Object, name As String, ParamArray args() As Object) As Object
        ' The method is looked up on the target's runtime type, so only instance methods are
        ' reached this way.
        Return target.GetType().GetMethod(name, All).Invoke(target, args)
    End Function
End Module
