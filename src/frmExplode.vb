' Explosion overlay that opens at zero size and stretches its picture to each new form size. 1500
' ms after loading, and every 1500 ms after that, the timer sets the caption to "End".
Public Class frmExplode

    Private Sub frmExplode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = New System.Drawing.Size(0, 0)
        tmrExplode.Enabled = True
    End Sub

    Private Sub frmExplode_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        picFire.Size = Me.Size
    End Sub

    Private Sub tmrExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrExplode.Tick
        Me.Text = "End"
    End Sub
End Class
