Partial Class frmRocket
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
	Friend WithEvents picRocket As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRocket))
        Me.picRocket = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'picRocket
        '
        Me.picRocket.BackColor = System.Drawing.Color.White
        Me.picRocket.Image = CType(resources.GetObject("picRocket.Image"), System.Drawing.Image)
        Me.picRocket.Location = New System.Drawing.Point(0, 0)
        Me.picRocket.Name = "picRocket"
        Me.picRocket.Size = New System.Drawing.Size(12, 29)
        Me.picRocket.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picRocket.TabIndex = 0
        Me.picRocket.TabStop = False
        '
        'frmRocket
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(12, 29)
        Me.Controls.Add(Me.picRocket)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmRocket"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Rocket"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.White
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
