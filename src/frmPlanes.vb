' On load, places the plane randomly above the screen and picks a level-limited random sprite and
' size.
Option Strict Off
Option Explicit On
Public Class frmPlanes
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
    Friend planeSize As Single
    Friend planeType As Byte
	Private Sub frmPlanes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim myGallery As New frmAirPlanesGallery
        ' Y falls between -80 and -30, so the plane starts offscreen.
        Location = New System.Drawing.Point(Rnd() * myMaxWidth, Rnd() * 50 - 80)
        ' Level is capped at 5, giving types 1 to 2*level; level 1 yields only 1 or 2.
        planeType = Int(Rnd() * 2 * IIf(myLevel > 5, 5, myLevel)) + 1
		picPlanes.Image = Choose(planeType, myGallery.Flight3Left.Image, myGallery.Flight3Right.Image, myGallery.Flight1Left.Image, myGallery.Flight1Right.Image, myGallery.Flight4Left.Image, myGallery.Flight4Right.Image, myGallery.Flight2Left.Image, myGallery.Flight2Right.Image, myGallery.Flight5Left.Image, myGallery.Flight5Right.Image)
		planeSize = Rnd() * 25 + 5
		myGallery.Dispose()
	End Sub
End Class
