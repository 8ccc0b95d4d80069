Option Strict Off
Option Explicit On
Public Class frmRocket
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

    ''' <summary>
    ''' Any resize snaps the window back to the picture's size, 12 by 29 as designed.
    ''' </summary>
    Private Sub frmRocket_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        Me.Size = picRocket.Size
    End Sub
End Class
