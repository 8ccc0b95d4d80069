' Level announcement dialog whose label shows the current myLevel when it loads.
Public Class frmLevel

    Private Sub frmLevel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblLevel.Text = "المستوى " & myLevel
    End Sub
End Class
