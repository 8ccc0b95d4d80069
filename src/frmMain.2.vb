''' <summary>
''' Runs a shooting game in which this form is the player's launcher: it fires rocket windows upward
''' at plane windows that drift across the screen and grow as they go. Three timers drive play:
''' tmrPlane moves and resizes planes, tmrRocket lifts rockets and drops those past the top edge,
''' and tmrMain tests rocket-plane hits, spawns explosion windows, scores, advances levels and
''' detects game over. Planes, rockets and explosions live in keyed collections whose keys ("F", "R"
''' or "X" plus a running counter) equal each form's Tag, so any handler can remove a form through
''' its Tag. ReStart derives the level's rocket supply, enemy count and speed from the shared level
''' value, and addPlanes feeds planes in, stopping once five are in the collection.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Plays a wave file through the Windows multimedia library; callers pass flag 1, which
    ''' requests asynchronous playback so the game loop keeps running while the sound plays.
    ''' </summary>
    Private Declare Function sndPlaySound Lib "winmm.dll" Alias _
       "sndPlaySoundA" (ByVal lpszSoundName As String, ByVal uFlags As Integer) _
       As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' These three forms are created once and reused for every level and every game over.
    ''' </summary>
    Dim myShowLevel As New frmLevel
    Dim myGameOver As New frmGameOver
    Dim myBackground As New frmBackground

    ''' <summary>
    ''' Hold the most recently created rocket, explosion and plane; the collections below are what
    ''' the timers iterate.
    ''' </summary>
    Dim myRocket As frmRocket
    Dim myExplode As frmExplode
    Dim WithEvents myPlanes As frmPlanes

    Dim myPlanesCollection As New Collection
    Dim myRocketsCollection As New Collection
    Dim myExplodesCollection As New Collection

    ''' <summary>
    ''' Set by a left mouse press on the hunter picture and cleared on release; MouseMove only drags
    ''' the form while it is True.
    ''' </summary>
    Dim canMoveHunter As Boolean
    Dim myHunterX As Integer
    ''' <summary>
    ''' Guards Shoot against being entered again while a shot is being set up.
    ''' </summary>
    Dim inUse As Boolean
    ''' <summary>
    ''' None of these counters is reset by ReStart, so collection keys built from them stay unique
    ''' across levels.
    ''' </summary>
    Dim exploCount, planeCount, shootCount As Integer
    ''' <summary>
    ''' Flips on every shot so rockets alternate between the left and right launch points.
    ''' </summary>
    Dim shootSide As Boolean

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' ----------------------------------------------------------
        ' Carga do frmMain...
        ' ----------------------------------------------------------

        Randomize()

        ' Modal, so the level screen is closed before the background appears and the first level
        ' is built.
        myShowLevel.ShowDialog()

        myBackground.Show()

        ' The launcher's left edge sits at the horizontal middle of the play area, 20 pixels above
        ' its bottom.
        Me.Location = New Point(myMaxWidth / 2, myMaxHeight - Me.Height - 20)

        ReStart()

    End Sub

    Private Sub ReStart()

        ' ----------------------------------------------------------
        ' Reinicio...
        ' ----------------------------------------------------------

        KillAll()

        myLevelScore = 0
        ' Odd levels get 15 extra rockets: level 1 gives 50+5+15 = 70, level 2 gives 50+10+0 = 60.
        myTotalRockets = 50 + myLevel * 5 + IIf(myLevel Mod 2 = 0, 0, 15)
        ' Level 1 has 10 enemies, level 2 has 15.
        myRemainEnemies = 5 + myLevel * 5

        ' Rnd is in [0,1), so odd levels start between 500 and 700 and even levels between 300 and
        ' 500.
        mySpeed = 300 + Rnd() * 200 + IIf(myLevel Mod 2 = 0, 0, 200)

        Debug.WriteLine("veloc. : " & mySpeed)

        ' The full enemy count is passed, but addPlanes shows at most five and leaves the rest
        ' counted in myRemainEnemies.
        addPlanes(myRemainEnemies)

        myBackground.RefreshData()
        Me.BringToFront()

    End Sub

    Private Sub KillAll()

        ' ----------------------------------------------------------
        ' Reinicio...
        ' ----------------------------------------------------------
        '     Matar todos...
        '     Remove da collections os itens existentes...

        Dim myPlanes As frmPlanes
        For Each myPlanes In myPlanesCollection
            myPlanesCollection.Remove(1)
            myPlanes.Dispose()
        Next

        Dim myExplode As frmExplode
        For Each myExplode In myExplodesCollection
            myExplodesCollection.Remove(1)
            myExplode.Dispose()
        Next

        Dim myRocket As frmRocket
        For Each myRocket In myRocketsCollection
            myRocketsCollection.Remove(1)
            myRocket.Dispose()
        Next

    End Sub

    ''' <summary>
    ''' The loop bound is fixed by the ByVal argument, so decrementing myRemainEnemies inside does
    ''' not shorten it.
    ''' </summary>
    Private Sub addPlanes(ByVal myCount As Integer)
        ' ----------------------------------------------------------
        ' Adiciona planos para o combate...
        ' ----------------------------------------------------------

        For i As Integer = 1 To myCount
            myPlanes = New frmPlanes
            planeCount += 1

            ' The Tag equals the collection key so hit handling can later remove the plane by its
            ' Tag.
            myPlanes.Tag = "F" & planeCount

            myPlanesCollection.Add(myPlanes, "F" & planeCount)
            myPlanes.Show()
            ' Each plane shown leaves the pool of enemies still to come.
            myRemainEnemies -= 1
            If myPlanesCollection.Count >= 5 Then Exit For
        Next

        ' Counts waiting plus on-screen planes; for level 1 (10 requested, 5 shown) this gives 5 +
        ' 5 = 10.
        myEnemies = myRemainEnemies + myPlanesCollection.Count

        myBackground.RefreshData()

    End Sub

    Private Sub tmrPlane_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPlane.Tick
        ' ----------------------------------------------------------
        ' Move os aviões...
        ' ----------------------------------------------------------
        Dim myPlane As frmPlanes

        ' ----------------------------------------------------------
        ' pode ficar lento... como as janelas pequenas
        ' pintam sozinhas, não há necessidade de alto refresh.
        ' colocar em outro timer, mais lento.
        ' ----------------------------------------------------------

        For Each myPlane In myPlanesCollection

            ' Planes with an even planeType fly right; once one passes 1.2 times the width or
            ' falls below the bottom, it gets a new size of 5 to 29 and re-enters above the top,
            ' between 100 pixels left of the edge and a quarter of the width.
            If (myPlane.Location.X > myMaxWidth * 1.2 OrElse _
               myPlane.Location.Y > myMaxHeight) AndAlso _
               Not CBool(myPlane.planeType Mod 2) Then
                myPlane.planeSize = Int(Rnd() * 25) + 5
                ' The form is shrunk to one pixel and the queue pumped before the jump, so it is
                ' redrawn small before it moves.
                myPlane.Size = New Size(1, 1)
                Application.DoEvents()
                myPlane.Location = _
                    New Point(Int(Rnd() * myMaxWidth / 4) - 100, -50)
            ElseIf myPlane.Location.X < -myMaxWidth * 0.2 OrElse _
               myPlane.Location.Y > myMaxHeight Then
                myPlane.planeSize = Int(Rnd() * 25) + 5
                myPlane.Location = _
                    New Point(myMaxWidth + Int(Rnd() * myMaxWidth / 4), -50)
            End If

            ' Planes grow every tick in proportion to speed: at 400 a plane gains 0.5 per tick.
            myPlane.planeSize += (mySpeed / 800)

            If myPlane.planeSize > 200 Then
                myPlane.planeSize = 200
            End If

            ' The picture is twice as wide as it is tall (size 100 gives 100 by 50), and the form
            ' is fitted to it.
            myPlane.picPlanes.Size = _
              New Size(myPlane.planeSize, myPlane.planeSize * 0.5)
            myPlane.Size = myPlane.picPlanes.Size

            ' The horizontal step is a twentieth of the width, so a 100-pixel plane moves 5
            ' pixels; the drop is speed/500, 1 pixel at speed 500.
            myPlane.Location = _
                   New Point(myPlane.Location.X + _
                    IIf(Not CBool(myPlane.planeType Mod 2), _
                      1, -1) * (myPlane.Width / 20), _
                    myPlane.Location.Y + (mySpeed / 500))

        Next

    End Sub

    Private Sub Shoot()
        ' ----------------------------------------------------------
        ' Algo vai ser destruído...
        ' ----------------------------------------------------------

        If Not inUse Then
            inUse = True
            If myTotalRockets > 0 Then
                ' ----------------------------------------------------------
                ' Emite o som do disparo...
                ' ----------------------------------------------------------

                If playSound Then
                    ' Requires a Rocket.wav file that the playback call can find by relative path.
                    sndPlaySound("Rocket.wav", 1)
                End If

                shootSide = Not shootSide

                myTotalRockets -= 1
                shootCount += 1
                myRocket = New frmRocket
                ' Rockets start a third of the way down the launcher; with width 160 the two
                ' launch points are at X+50 and X+about 89.
                myRocket.Top = Me.Location.Y + Me.Height / 3
                myRocket.Left = IIf(shootSide, _
                  Me.Location.X + Me.Width / 3.2, _
                  Me.Location.X + Me.Width / 1.8)
                myRocket.Tag = "R" & shootCount

                myRocketsCollection.Add(myRocket, "R" & shootCount)
                myRocket.Show()

                ' Refreshes the background after the rocket count has dropped, then puts the
                ' launcher back over the new rocket window.
                myBackground.RefreshData()
                Me.BringToFront()

            End If

            inUse = False
        End If

    End Sub

    Private Sub tmrRocket_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRocket.Tick

        ' ----------------------------------------------------------
        ' Move o rocket...
        ' ----------------------------------------------------------

        Dim myRocket As frmRocket
        For Each myRocket In myRocketsCollection
            ' A rocket above the screen top is removed by its Tag key and disposed; otherwise it
            ' climbs 8 pixels per tick.
            If myRocket.Top < 0 Then
                Debug.WriteLine("Foguete " & myRocket.Tag & " disparado " & myRocket.Top)
                myRocketsCollection.Remove(myRocket.Tag)
                myRocket.Dispose()
            Else
                myRocket.Location = New Point(myRocket.Location.X, _
                    myRocket.Location.Y - 8)
            End If
        Next

    End Sub

    Private Sub tmrMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMain.Tick
        ' ----------------------------------------------------------
        ' Teste do tmrMain
        ' ----------------------------------------------------------
        Dim myCtrlTmp As Control, myRocketTmp As frmRocket, myControl As frmPlanes
        Dim tmpRocketCenter, tmpExplodeY As Single

        Dim xRightPlaneCorner, yRightPlaneCorner As Single
        Dim xLeftPlaneCorner, yLeftPlaneCorner As Single

        ' Stopped while a tick is processed, because the modal dialogs and DoEvents below could
        ' otherwise let another tick start; Finally turns it back on even after an error.
        tmrMain.Enabled = False

        Try
            ' ----------------------------------------------------------
            ' Verifica os itens que explodiram...
            ' ----------------------------------------------------------
            For Each myCtrlTmp In myExplodesCollection
                ' Explosion forms start with Text "OK"; one whose Text has become "Fim" is
                ' finished and is dropped by its Tag.
                If myCtrlTmp.Text = "Fim" Then
                    myExplodesCollection.Remove(myCtrlTmp.Tag)
                    myCtrlTmp.Dispose()
                End If
            Next

            For Each myRocketTmp In myRocketsCollection

                ' Hits are tested with the rocket's horizontal center and its top edge.
                tmpRocketCenter = myRocketTmp.Location.X + myRocketTmp.Width / 2

                tmpExplodeY = myRocketTmp.Location.Y

                ' Rockets within 20 pixels of the top are not tested.
                If tmpExplodeY > 20 Then

                    For Each myControl In myPlanesCollection

                        ' The hit box is the middle half of the plane's width and runs from 10
                        ' pixels above its top to its bottom; a plane at X 100, 80 wide, is hit
                        ' only for centers between 120 and 160.
                        xLeftPlaneCorner = myControl.Location.X + myControl.Width / 4
                        xRightPlaneCorner = myControl.Location.X + (myControl.Width / 4 * 3)

                        yLeftPlaneCorner = myControl.Location.Y - 10
                        yRightPlaneCorner = myControl.Location.Y + myControl.Height

                        If tmpRocketCenter > xLeftPlaneCorner AndAlso tmpRocketCenter < xRightPlaneCorner AndAlso _
                            tmpExplodeY > yLeftPlaneCorner AndAlso tmpExplodeY < yRightPlaneCorner Then

                            If playSound Then
                                sndPlaySound("explode.wav", 1)
                            End If

                            ' Higher hits score more: with height 800 and plane bottom at 200,
                            ' Int(600/800*50) = 37, times 20 gives 740.
                            myLevelScore += Int((myMaxHeight - yRightPlaneCorner) / myMaxHeight * 50) * 20

                            exploCount += 1

                            myExplode = New frmExplode
                            Application.DoEvents()

                            myExplode.Top = myControl.Location.Y
                            myExplode.Left = myControl.Location.X

                            myExplode.Tag = "X" & exploCount
                            myExplode.Text = "OK"

                            myExplodesCollection.Add(myExplode, "X" & exploCount)
                            myExplode.Show()

                            ' The explosion takes the destroyed plane's position and size.
                            myExplode.Size = myControl.Size
                            Me.BringToFront()

                            Debug.WriteLine("aviões " & myControl.Tag & " destruídos  " & yLeftPlaneCorner)

                            myPlanesCollection.Remove(myControl.Tag)
                            myControl.Dispose()

                            Debug.WriteLine("Joguete " & myRocketTmp.Tag & " explodidos " & myRocketTmp.Top)
                            myRocketsCollection.Remove(myRocketTmp.Tag)
                            myRocketTmp.Dispose()

                            myEnemies = myRemainEnemies + myPlanesCollection.Count
                            myBackground.RefreshData()

                            ' A replacement plane is drawn from the waiting pool while any remain.
                            If myRemainEnemies > 0 Then
                                addPlanes(1)
                            End If

                            ' Level cleared: the bonus is 1000 plus the level score plus 100 per
                            ' unused rocket, so 5000 points with 20 rockets left adds 8000; the
                            ' next level then waits for the level dialog before being rebuilt.
                            If myPlanesCollection.Count = 0 Then
                                myTotalScore += 1000 + myLevelScore + (myTotalRockets * 100)
                                KillAll()
                                myLevel += 1
                                myShowLevel.ShowDialog()
                                ReStart()
                            End If

                            Me.BringToFront()

                            ' The rocket is gone, so no further planes are checked against it.
                            Exit For
                        End If

                    Next

                End If
            Next

            ' ----------------------------------------------------------
            ' Chamada do tela de GameOver...
            ' ----------------------------------------------------------

            If myTotalRockets <= 0 AndAlso _
              myRocketsCollection.Count = 0 AndAlso _
              myPlanesCollection.Count > 0 Then
                ' Reached when rockets are used up, none are still flying and planes remain;
                ' Cancel ends the program, any other answer replays the same level since myLevel
                ' is unchanged.
                If myGameOver.ShowDialog() = DialogResult.Cancel Then
                    plzEnd()
                End If
                ReStart()
            End If


        Catch ex As Exception
            ' Any error during a tick is reported and the current level is rebuilt from scratch.
            MsgBox("Erro, por favaor informe este erro! " + ex.Message, MsgBoxStyle.Exclamation, "Erro")
            ReStart()
        Finally
            tmrMain.Enabled = True
        End Try

    End Sub

    Private Sub PicHunter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicHunter.MouseDown
        ' ----------------------------------------------------------
        ' Inicia o movimento do hunter...
        ' ----------------------------------------------------------
        If e.Button = MouseButtons.Left Then
            ' Stores where inside the picture the press happened, so dragging can keep that point
            ' under the cursor.
            myHunterX = e.X
            canMoveHunter = True
        End If

    End Sub

    Private Sub PicHunter_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicHunter.MouseUp
        ' ----------------------------------------------------------
        ' Termina o movimento do hunter...
        ' ----------------------------------------------------------

        canMoveHunter = False

        If e.Button = MouseButtons.Left Then
            ' Releasing the left button always fires, including at the end of a drag.
            Shoot()
        End If

    End Sub

    Private Sub PicHunter_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicHunter.MouseMove
        ' ----------------------------------------------------------
        ' Movimento livre do hunter...
        ' ----------------------------------------------------------

        If canMoveHunter Then
            ' Moves only horizontally, by how far the cursor has drifted from the grab point.
            Me.Location = _
            New Point(Me.Location.X + e.X - myHunterX, Me.Location.Y)

        End If

    End Sub

    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' ----------------------------------------------------------
        ' Eventos para a tecla...
        ' ----------------------------------------------------------
        ' mover: left ,right / atirar: Space
        ' ----------------------------------------------------------

        Dim myNewPos As Integer

        Select Case e.KeyCode
            Case Keys.Left ' left arrow
                ' Arrow keys step 12 pixels; the launcher may go at most half its width past
                ' either screen edge.
                myNewPos = Me.Location.X - 12

                If myNewPos < -Me.Width / 2 Then
                    myNewPos = -Me.Width / 2
                End If

                Me.Location = New Point(myNewPos, Me.Location.Y)

            Case Keys.Right ' right arrow
                myNewPos = Me.Location.X + 12

                If myNewPos > myMaxWidth - Me.Width / 2 Then
                    myNewPos = myMaxWidth - Me.Width / 2
                End If

                Me.Location = New Point(myNewPos, Me.Location.Y)

            Case Keys.Up ' Up Arrow
                ' Up and Down change speed in steps of 10 within 200 to 800, which affects plane
                ' growth and movement on the next ticks.
                mySpeed += 10
                If mySpeed > 800 Then
                    mySpeed = 800
                End If

                myBackground.RefreshData()

            Case Keys.Down ' Down arrow
                mySpeed -= 10
                If mySpeed < 200 Then
                    mySpeed = 200
                End If

                myBackground.RefreshData()

            ' Space or Control fires through the same guarded Shoot path as the mouse.
            Case Keys.Space, Keys.ControlKey
                ' space/control
                Shoot()

            Case Keys.Escape ' esc
                plzEnd()

        End Select

        Application.DoEvents()

    End Sub


    Private Sub mnuRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRestart.Click
        ReStart()
    End Sub

    Private Sub mnuSound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSound.Click
        ' The menu check mark and the shared playSound flag are kept equal.
        mnuSound.Checked = Not mnuSound.Checked
        playSound = mnuSound.Checked
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        plzEnd()
    End Sub
    Private Sub plzEnd()

        ' The tray icon is hidden first because End stops the process at once, without the normal
        ' form closing.
        NotifyIcon.Visible = False

        End
    End Sub

End Class
