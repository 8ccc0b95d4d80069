Namespace Portuguese
Public Class frmExplode

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

    Private Sub frmExplode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts at zero size, so nothing shows until a caller sizes it.
        Me.Size = New Size(0, 0)
        tmrExplode.Enabled = True
    End Sub

    Private Sub frmExplode_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        picFire.Size = Me.Size

    End Sub

	''' <summary>
	''' Fires every 1500 ms; only the caption changes, and the form stays open.
	''' </summary>
	Private Sub tmrExplode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrExplode.Tick
		Me.Text = "Fim"
	End Sub

End Class

End Namespace
