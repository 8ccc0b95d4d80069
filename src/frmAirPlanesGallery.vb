''' <summary>
''' Declares a public class with no members or behaviour of its own.
''' </summary>
Public Class frmAirPlanesGallery


End Class
