' Floating status panel for the game. RefreshData copies the game's level, enemy, missile, speed
' and score values into its labels. The mouse handlers on lblLeft and lblLevel share one drag
' state, so either label drags the borderless form. Clicking Label1 ends the program.
Public Class frmBackground

    ''' <summary>
    ''' Cursor position inside the grabbed label at MouseDown, in that label's coordinates.
    ''' </summary>
    Dim myFormX As Integer
    Dim myFormY As Integer
    Dim canMove As Boolean

    Private Sub frmBackground_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = New Point(20, 20)
    End Sub

    Sub RefreshData()

        lblLevel.Text = "المستوى : " & myLevel
        lblEnemy.Text = "الأعداء : " & myEnemies
        lblMissiles.Text = "القذائف : " & myTotalRockets
        lblSpeed.Text = "السرعة : " & mySpeed
        ' + binds tighter than &, so the two scores are summed before joining: 120 and 30 give
        ' "الدرجة : 150". lblSpeed starts hidden, so its text is not seen.
        lblScore.Text = "الدرجة : " & myTotalScore + myLevelScore

    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        End
    End Sub

    Private Sub lblLeft_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblLeft.MouseDown
        myFormX = e.X
        myFormY = e.Y
        canMove = True
    End Sub

    ''' <summary>
    ''' The label moves with the form, so after each shift the cursor sits at the recorded offset
    ''' again. Pressed at (10,5) and moved to (14,9), the form shifts by (4,4).
    ''' </summary>
    Private Sub lblLeft_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblLeft.MouseMove
        If canMove Then
            Me.Location = New Point(Me.Location.X + (e.X - myFormX), Me.Location.Y + (e.Y - myFormY))
        End If
    End Sub

    Private Sub lblLeft_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblLeft.MouseUp
        canMove = False
    End Sub

    Private Sub lblLevel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblLevel.MouseDown
        myFormX = e.X
        myFormY = e.Y
        canMove = True
    End Sub

    Private Sub lblLevel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblLevel.MouseMove
        If canMove Then
            Me.Location = New Point(Me.Location.X + (e.X - myFormX), Me.Location.Y + (e.Y - myFormY))
        End If
    End Sub

    Private Sub lblLevel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblLevel.MouseUp
        canMove = False
    End Sub

    Private Sub ContextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' End stops the process at once, without raising FormClosing on open forms.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        End
    End Sub
End Class
