' Game-over dialog that stops frmMain's tmrMain when it loads. Either button hides the form. Their
' designer DialogResult values, OK and Cancel, are what ShowDialog returns to its caller.
Public Class frmGameOver

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Hide()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Hide()
    End Sub

    Private Sub frmGameOver_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmMain.tmrMain.Stop()
    End Sub

    ''' <summary>
    ''' Keys pressed while btnExit has focus are marked handled and get no KeyPress.
    ''' </summary>
    Private Sub btnExit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnExit.KeyDown
        e.SuppressKeyPress = True
        e.Handled = True
    End Sub
End Class
