Namespace Portuguese
Partial Class frmExplode
    Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents tmrExplode As System.Windows.Forms.Timer
	Friend WithEvents picFire As System.Windows.Forms.PictureBox

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmExplode))
        Me.picFire = New System.Windows.Forms.PictureBox
        Me.tmrExplode = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'picFire
        '
        Me.picFire.Image = CType(resources.GetObject("picFire.Image"), System.Drawing.Image)
        Me.picFire.Location = New System.Drawing.Point(0, 0)
        Me.picFire.Name = "picFire"
        Me.picFire.Size = New System.Drawing.Size(56, 56)
        Me.picFire.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFire.TabIndex = 0
        Me.picFire.TabStop = False
        '
        'tmrExplode
        '
        Me.tmrExplode.Interval = 1500
        '
        'frmExplode
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(48, 40)
        Me.Controls.Add(Me.picFire)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmExplode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Explode"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.White
        Me.ResumeLayout(False)

    End Sub

End Class

End Namespace
