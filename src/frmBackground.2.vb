' Shows a small status window with level, enemies, missiles, speed and score, and lets the player
' drag it by either of two labels. RefreshData copies values held outside this form, so it must be
' called again after they change. Both labels share one set of drag fields.
Namespace Portuguese
Public Class frmBackground

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmBackground_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'APPEAR AT BOTTOM-LEFT;
        Me.Location = New Point(10, myMaxHeight - 120)
    End Sub

	Public Sub RefreshData()
        lblLevel.Text = "Nível : " & myLevel
        lblEnemy.Text = "Inimigos : " & myEnemies
        lblMissiles.Text = "Mísseis : " & myTotalRockets
        lblSpeed.Text = "Veloc. : " & mySpeed
        ' Shows the sum of the two scores, e.g. 300 total plus 40 for the level gives 340.
        lblScore.Text = "Placar : " & (myTotalScore + myLevelScore)
    End Sub

    ''' <summary>
    ''' End stops the whole program at once, not only this form.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        End
    End Sub

    ''' <summary>
    ''' Press point within the label, set by MouseDown on either label.
    ''' </summary>
    Dim myFormX As Integer
    Dim myFormY As Integer
    Dim canMove As Boolean

    Private Sub lblLeft_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblLeft.MouseDown
        myFormX = e.X
        myFormY = e.Y
        canMove = True
    End Sub

    Private Sub lblLeft_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblLeft.MouseMove
        If canMove Then
            ' Pressed at (5,5) with the cursor now at (12,3): the form shifts 7 right and 2 up,
            ' bringing the press point back under the cursor.
            Me.Location = New Point(Me.Location.X + (e.X - myFormX), Me.Location.Y + (e.Y - myFormY))
        End If
    End Sub

    Private Sub lblLeft_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblLeft.MouseUp
        canMove = False
    End Sub

    Private Sub lblLevel_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblLevel.MouseDown
        myFormX = e.X
        myFormY = e.Y
        canMove = True
    End Sub

    Private Sub lblLevel_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblLevel.MouseMove
        If canMove Then
            Me.Location = New Point(Me.Location.X + (e.X - myFormX), Me.Location.Y + (e.Y - myFormY))
        End If
    End Sub

    Private Sub lblLevel_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblLevel.MouseUp
        canMove = False
    End Sub
End Class

End Namespace
