' Runs one game level using a launcher form, borderless and topmost with white shown as
' transparent, which spawns separate plane, rocket and explosion forms and keeps each in a keyed
' Collection. Three timers drive play: tmrPlane moves and grows planes, tmrRocket lifts rockets,
' and tmrMain tests hits, scores, advances levels and detects game over. ReStart resets a level
' from the shared level number and calls addPlanes, which keeps at most five planes on screen and
' feeds in the rest as planes are destroyed. Shared counters such as score, rockets and speed are
' shown through myBackground.RefreshData after each change.
Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Level and game-over forms are reused as modal dialogs; the background form displays the
    ''' shared counters.
    ''' </summary>
    Private myShowLevel As New frmLevel
    Private myGameOver As New frmGameOver
    Private myBackground As New frmBackground
    Private WithEvents myPlanes As frmPlanes
    Private myRocket As frmRocket
    Private myExplode As frmExplode
    ''' <summary>
    ''' Keys are "F", "R" or "X" plus a running index, matching each form's Tag, so an item can be
    ''' removed by its Tag.
    ''' </summary>
    Private myPlanesCollection As New Collection
    Private myRocketsCollection As New Collection
    Private myExplodesCollection As New Collection
    ''' <summary>
    ''' Set by a left mouse press and cleared on release, so the launcher follows the mouse only
    ''' while dragging.
    ''' </summary>
    Private canMoveHunter As Boolean
    Private myHunterX As Integer
    Private explosionPlayer As System.Media.SoundPlayer
    Private missilePlayer As System.Media.SoundPlayer

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Randomize()
        myShowLevel.ShowDialog()
        myBackground.Show()
        ' Puts the launcher's left edge at mid-screen, 20 pixels above the bottom edge.
        Me.Location = New Point(myMaxWidth / 2, myMaxHeight - Me.Height - 20)
        ReStart()

    End Sub

    Private Sub ReStart()
        KillAll()
        myLevelScore = 0
        ' Odd levels get 15 extra rockets and a faster base speed. Level 1 gives 50+5+15 = 70
        ' rockets, 10 enemies and speed 700 to 899; level 2 gives 60 rockets, 15 enemies and speed
        ' 300 to 499.
        myTotalRockets = 50 + myLevel * 5 + IIf(myLevel Mod 2 = 0, 0, 15)
        myRemainEnemies = 5 + myLevel * 5
        mySpeed = 300 + Rnd() * 200 + IIf(myLevel Mod 2 = 0, 0, 200)
        addPlanes(myRemainEnemies)
        myBackground.RefreshData()
        Me.BringToFront()
        Me.Focus()

    End Sub

    ''' <summary>
    ''' Disposes every plane, explosion and rocket form and empties the three collections, so
    ''' ReStart and a level change begin with no forms left.
    ''' </summary>
    Private Sub KillAll()

        For Each Obj As frmPlanes In myPlanesCollection
            myPlanesCollection.Remove(1)
            Obj.Dispose()
        Next
        For Each Obj As frmExplode In myExplodesCollection
            myExplodesCollection.Remove(1)
            Obj.Dispose()
        Next
        For Each Obj As frmRocket In myRocketsCollection
            myRocketsCollection.Remove(1)
            Obj.Dispose()
        Next

    End Sub

    Private Sub addPlanes(ByVal myCount As Integer)
        ' Static, so plane keys keep rising across levels and never repeat within the Collection.
        Static PlaneIndex As Integer
        For myI As Integer = 1 To myCount
            myPlanes = New frmPlanes
            PlaneIndex += 1
            myPlanes.Tag = "F" & PlaneIndex
            myPlanesCollection.Add(myPlanes, "F" & PlaneIndex)
            myPlanes.Show()
            myRemainEnemies -= 1
            ' Caps the planes on screen at five. On level 1 with 10 enemies, five are shown and
            ' myRemainEnemies falls to 5, while myEnemies still reads 10.
            If myPlanesCollection.Count >= 5 Then Exit For
        Next
        myEnemies = myRemainEnemies + myPlanesCollection.Count
        myBackground.RefreshData()
    End Sub

    Private Sub tmrPlane_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrPlane.Tick
        For Each myPlane As frmPlanes In myPlanesCollection
            ' Even planeType planes fly right and odd ones fly left; once off screen, each
            ' restarts above the top on its own entry side with a new size from 5 to 29.
            If (myPlane.Location.X > myMaxWidth * 1.2 OrElse myPlane.Location.Y > myMaxHeight) AndAlso myPlane.planeType Mod 2 = 0 Then
                myPlane.planeSize = Int(Rnd() * 25) + 5
                myPlane.Size = New Size(1, 1)
                Application.DoEvents()
                myPlane.Location = New Point(Int(Rnd() * myMaxWidth / 4) - 100, -50)

            ElseIf myPlane.Location.X < -myMaxWidth * 0.2 OrElse myPlane.Location.Y > myMaxHeight Then
                myPlane.planeSize = Int(Rnd() * 25) + 5
                myPlane.Location = New Point(myMaxWidth + Int(Rnd() * myMaxWidth / 4), -50)

            End If
            ' Planes grow each tick to look nearer. At speed 600 a plane gains 0.75 in size and
            ' falls 1.2 pixels per tick; its height is always half its width, up to 200.
            myPlane.planeSize += mySpeed / 800
            If myPlane.planeSize > 200 Then myPlane.planeSize = 200
            myPlane.picPlanes.Size = New Size(myPlane.planeSize, myPlane.planeSize * 0.5)
            myPlane.Size = myPlane.picPlanes.Size
            ' The sideways step is a twentieth of the plane's width, so larger planes cross
            ' faster.
            myPlane.Location = New Point(myPlane.Location.X + IIf(myPlane.planeType Mod 2 = 0, 1, -1) * (myPlane.Width / 20), myPlane.Location.Y + mySpeed / 500)
        Next

    End Sub

    Private Sub PlayExplo()
        explosionPlayer = New System.Media.SoundPlayer(My.Resources.Explode)
        explosionPlayer.Play()

    End Sub

    Private Sub PlayMis()
        missilePlayer = New System.Media.SoundPlayer(My.Resources.Rocket)
        missilePlayer.Play()

    End Sub

    Private Sub Shoot()
        Static RocketIndex As Integer
        Static RocketFlag As Boolean
        Static ShootMutex As Boolean

        ' Static flag that makes a nested call return at once while a shot is still being set up.
        If ShootMutex Then Exit Sub
        ShootMutex = True

        If myTotalRockets > 0 Then
            If playSound Then PlayMis()
            ' Toggled on each shot so rockets leave from alternating left and right points on the
            ' launcher.
            RocketFlag = Not RocketFlag
            myTotalRockets -= 1
            RocketIndex += 1
            myRocket = New frmRocket
            myRocket.Top = Me.Location.Y + Me.Height / 3
            myRocket.Left = IIf(RocketFlag, Me.Location.X + Me.Width / 3.2, Me.Location.X + Me.Width / 1.8)
            myRocket.Tag = "R" & RocketIndex
            myRocketsCollection.Add(myRocket, "R" & RocketIndex)
            myRocket.Show()
            myBackground.RefreshData()
            Me.BringToFront()
            Me.Focus()

        End If

        ShootMutex = False

    End Sub

    Private Sub tmrRocket_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrRocket.Tick
        For Each myRocket As frmRocket In myRocketsCollection
            ' Each 30 ms tick lifts a rocket 8 pixels, and a rocket is dropped once it passes the
            ' top of the screen.
            If myRocket.Top < 0 Then
                myRocketsCollection.Remove(myRocket.Tag)
                myRocket.Dispose()
            Else
                myRocket.Location = New Point(myRocket.Location.X, myRocket.Location.Y - 8)
            End If
        Next

    End Sub

    Private Sub tmrMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMain.Tick
        Static ExplodeIndex As Integer
        ' Stopped while a tick runs so the modal dialogs below cannot let another tick start;
        ' Finally turns it back on.
        tmrMain.Enabled = False

        Try
            Dim p1X, p1Y, p2X, p2Y, rocketX2, rocketY2 As Single
            For Each myOldExplode As Control In myExplodesCollection
                ' An explosion form is disposed once its Text has become "End"; new ones start as
                ' "OK".
                If myOldExplode.Text = "End" Then
                    myExplodesCollection.Remove(myOldExplode.Tag)
                    myOldExplode.Dispose()
                End If

            Next
            For Each myRocket As frmRocket In myRocketsCollection
                rocketX2 = myRocket.Location.X + myRocket.Width / 2
                rocketY2 = myRocket.Location.Y
                ' The rocket tip is its top centre; rockets within 20 pixels of the top are not
                ' tested.
                If rocketY2 > 20 Then
                    For Each myPlane As frmPlanes In myPlanesCollection
                        p1X = myPlane.Location.X + myPlane.Width / 4
                        p2X = myPlane.Location.X + myPlane.Width / 4 * 3
                        p1Y = myPlane.Location.Y - 10
                        p2Y = myPlane.Location.Y + myPlane.Height
                        ' A hit needs the tip inside the middle half of the plane's width and
                        ' between 10 pixels above its top and its bottom.
                        If rocketX2 > p1X AndAlso rocketX2 < p2X AndAlso rocketY2 > p1Y AndAlso rocketY2 < p2Y Then
                            If playSound Then PlayExplo()
                            ' Higher hits score more. With a screen height of 800 and a plane
                            ' bottom at 400, this adds Int(25)*20 = 500.
                            myLevelScore += Int((myMaxHeight - p2Y) / myMaxHeight * 50) * 20
                            ExplodeIndex += 1
                            myExplode = New frmExplode
                            myExplode.Top = myPlane.Location.Y
                            myExplode.Left = myPlane.Location.X
                            myExplode.Tag = "X" & ExplodeIndex
                            myExplode.Text = "OK"
                            myExplodesCollection.Add(myExplode, "X" & ExplodeIndex)

                            myExplode.Show()
                            myExplode.Size = myPlane.Size
                            Me.BringToFront()
                            myPlanesCollection.Remove(myPlane.Tag)
                            myPlane.Dispose()
                            myRocketsCollection.Remove(myRocket.Tag)
                            myRocket.Dispose()

                            myEnemies = myRemainEnemies + myPlanesCollection.Count
                            myBackground.RefreshData()
                            If myRemainEnemies > 0 Then
                                addPlanes(1)
                            End If

                            If myPlanesCollection.Count = 0 Then
                                ' Level clear bonus: 1000 plus the level score plus 100 for each
                                ' unused rocket.
                                myTotalScore += 1000 + myLevelScore + (myTotalRockets * 100)
                                Me.KillAll()
                                myLevel += 1
                                myShowLevel.ShowDialog()
                                ReStart()
                            End If
                            Me.BringToFront()
                            Me.Focus()
                            ' The rocket is gone, so the other planes are skipped and the next
                            ' rocket is tested.
                            GoTo L1
                        End If
                    Next

                End If
L1:
            Next
            ' Game over means no rockets left, none in flight and planes still remaining. Cancel
            ' quits; any other result replays the same level.
            If myTotalRockets <= 0 AndAlso myRocketsCollection.Count = 0 AndAlso myPlanesCollection.Count > 0 Then
                If myGameOver.ShowDialog() = DialogResult.Cancel Then
                    plzEnd()
                End If
                ReStart()
            End If

        Catch ex As Exception
            ' Any error during a tick restarts the current level.
            ReStart()
        Finally
            tmrMain.Enabled = True
        End Try

    End Sub

    Private Sub PicHunter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicHunter.MouseDown
        If e.Button = MouseButtons.Left Then
            myHunterX = e.X
            canMoveHunter = True
        End If

    End Sub

    Private Sub PicHunter_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicHunter.MouseUp
        canMoveHunter = False
        If e.Button = MouseButtons.Left Then
            Call Shoot()
        End If

    End Sub

    Private Sub PicHunter_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicHunter.MouseMove
        If canMoveHunter Then
            Me.Location = New Point(Me.Location.X + e.X - myHunterX, Me.Location.Y)
        End If
    End Sub

    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim myx As Integer
        Select Case e.KeyCode
            Case Keys.Left
                myx = Me.Location.X - 12
                ' Left and right moves are 12 pixels, limited so at least half of the launcher
                ' stays on screen.
                If myx < -Me.Width / 2 Then myx = -Me.Width / 2
                Me.Location = New Point(myx, Me.Location.Y)
            Case Keys.Right
                myx = Me.Location.X + 12
                If myx > myMaxWidth - Me.Width / 2 Then myx = myMaxWidth - Me.Width / 2
                Me.Location = New Point(myx, Me.Location.Y)
            Case Keys.Up
                mySpeed += 10
                ' Up and Down change speed in steps of 10, kept between 200 and 800.
                If mySpeed > 800 Then mySpeed = 800
                myBackground.RefreshData()
            Case Keys.Down
                mySpeed -= 10
                If mySpeed < 200 Then mySpeed = 200
                myBackground.RefreshData()
            Case Keys.Space, Keys.ControlKey
                Shoot()

            Case Keys.Escape
                plzEnd()
        End Select
        Application.DoEvents()

    End Sub

    Private Sub mnuRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRestart.Click
        ReStart()

    End Sub

    Private Sub mnuSound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSound.Click
        mnuSound.Checked = Not mnuSound.Checked
        playSound = mnuSound.Checked
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        plzEnd()
    End Sub

    Private Sub plzEnd()
        ' The tray icon is hidden first because End stops the program without the normal form
        ' closing.
        NotifyIcon.Visible = False
        End
    End Sub

End Class
