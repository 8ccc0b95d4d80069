Partial Class frmPlanes
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents picPlanes As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.picPlanes = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'picPlanes
        '
        Me.picPlanes.Cursor = System.Windows.Forms.Cursors.Cross
        Me.picPlanes.Location = New System.Drawing.Point(0, 0)
        Me.picPlanes.Name = "picPlanes"
        Me.picPlanes.Size = New System.Drawing.Size(24, 24)
        Me.picPlanes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPlanes.TabIndex = 11
        Me.picPlanes.TabStop = False
        '
        'frmPlanes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(16, 16)
        Me.Controls.Add(Me.picPlanes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPlanes"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Planes"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.White
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
