<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAirPlanesGallery
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Flight1Right As System.Windows.Forms.PictureBox
    Friend WithEvents Flight1Left As System.Windows.Forms.PictureBox
    Friend WithEvents Flight2Left As System.Windows.Forms.PictureBox
    Friend WithEvents Flight2Right As System.Windows.Forms.PictureBox
    Friend WithEvents Flight3Left As System.Windows.Forms.PictureBox
    Friend WithEvents Flight3Right As System.Windows.Forms.PictureBox
    Friend WithEvents Flight4Right As System.Windows.Forms.PictureBox
    Friend WithEvents Flight4Left As System.Windows.Forms.PictureBox
    Friend WithEvents Flight5Right As System.Windows.Forms.PictureBox
    Friend WithEvents Flight5Left As System.Windows.Forms.PictureBox

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAirPlanesGallery))
        Me.Flight1Right = New System.Windows.Forms.PictureBox
        Me.Flight1Left = New System.Windows.Forms.PictureBox
        Me.Flight2Left = New System.Windows.Forms.PictureBox
        Me.Flight2Right = New System.Windows.Forms.PictureBox
        Me.Flight3Left = New System.Windows.Forms.PictureBox
        Me.Flight3Right = New System.Windows.Forms.PictureBox
        Me.Flight4Right = New System.Windows.Forms.PictureBox
        Me.Flight4Left = New System.Windows.Forms.PictureBox
        Me.Flight5Right = New System.Windows.Forms.PictureBox
        Me.Flight5Left = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'Flight1Right
        '
        Me.Flight1Right.Image = CType(resources.GetObject("Flight1Right.Image"), System.Drawing.Image)
        Me.Flight1Right.Location = New System.Drawing.Point(16, 48)
        Me.Flight1Right.Name = "Flight1Right"
        Me.Flight1Right.Size = New System.Drawing.Size(56, 24)
        Me.Flight1Right.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Flight1Right.TabIndex = 1
        Me.Flight1Right.TabStop = False
        Me.Flight1Right.Tag = "0"
        Me.Flight1Right.Visible = False
        '
        'Flight1Left
        '
        Me.Flight1Left.Image = CType(resources.GetObject("Flight1Left.Image"), System.Drawing.Image)
        Me.Flight1Left.Location = New System.Drawing.Point(16, 96)
        Me.Flight1Left.Name = "Flight1Left"
        Me.Flight1Left.Size = New System.Drawing.Size(48, 24)
        Me.Flight1Left.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Flight1Left.TabIndex = 2
        Me.Flight1Left.TabStop = False
        Me.Flight1Left.Tag = "1"
        Me.Flight1Left.Visible = False
        '
        'Flight2Left
        '
        Me.Flight2Left.Image = CType(resources.GetObject("Flight2Left.Image"), System.Drawing.Image)
        Me.Flight2Left.Location = New System.Drawing.Point(72, 96)
        Me.Flight2Left.Name = "Flight2Left"
        Me.Flight2Left.Size = New System.Drawing.Size(56, 24)
        Me.Flight2Left.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Flight2Left.TabIndex = 3
        Me.Flight2Left.TabStop = False
        Me.Flight2Left.Tag = "3"
        Me.Flight2Left.Visible = False
        '
        'Flight2Right
        '
        Me.Flight2Right.Image = CType(resources.GetObject("Flight2Right.Image"), System.Drawing.Image)
        Me.Flight2Right.Location = New System.Drawing.Point(80, 48)
        Me.Flight2Right.Name = "Flight2Right"
        Me.Flight2Right.Size = New System.Drawing.Size(56, 24)
        Me.Flight2Right.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Flight2Right.TabIndex = 4
        Me.Flight2Right.TabStop = False
        Me.Flight2Right.Tag = "2"
        Me.Flight2Right.Visible = False
        '
        'Flight3Left
        '
        Me.Flight3Left.Image = CType(resources.GetObject("Flight3Left.Image"), System.Drawing.Image)
        Me.Flight3Left.Location = New System.Drawing.Point(136, 96)
        Me.Flight3Left.Name = "Flight3Left"
        Me.Flight3Left.Size = New System.Drawing.Size(56, 24)
        Me.Flight3Left.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Flight3Left.TabIndex = 5
        Me.Flight3Left.TabStop = False
        Me.Flight3Left.Tag = "5"
        Me.Flight3Left.Visible = False
        '
        'Flight3Right
        '
        Me.Flight3Right.Image = CType(resources.GetObject("Flight3Right.Image"), System.Drawing.Image)
        Me.Flight3Right.Location = New System.Drawing.Point(144, 48)
        Me.Flight3Right.Name = "Flight3Right"
        Me.Flight3Right.Size = New System.Drawing.Size(56, 24)
        Me.Flight3Right.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Flight3Right.TabIndex = 6
        Me.Flight3Right.TabStop = False
        Me.Flight3Right.Tag = "4"
        Me.Flight3Right.Visible = False
        '
        'Flight4Right
        '
        Me.Flight4Right.Image = CType(resources.GetObject("Flight4Right.Image"), System.Drawing.Image)
        Me.Flight4Right.Location = New System.Drawing.Point(104, 136)
        Me.Flight4Right.Name = "Flight4Right"
        Me.Flight4Right.Size = New System.Drawing.Size(56, 24)
        Me.Flight4Right.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Flight4Right.TabIndex = 8
        Me.Flight4Right.TabStop = False
        Me.Flight4Right.Tag = "4"
        Me.Flight4Right.Visible = False
        '
        'Flight4Left
        '
        Me.Flight4Left.Image = CType(resources.GetObject("Flight4Left.Image"), System.Drawing.Image)
        Me.Flight4Left.Location = New System.Drawing.Point(40, 136)
        Me.Flight4Left.Name = "Flight4Left"
        Me.Flight4Left.Size = New System.Drawing.Size(56, 24)
        Me.Flight4Left.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Flight4Left.TabIndex = 9
        Me.Flight4Left.TabStop = False
        Me.Flight4Left.Tag = "5"
        Me.Flight4Left.Visible = False
        '
        'Flight5Right
        '
        Me.Flight5Right.Image = CType(resources.GetObject("Flight5Right.Image"), System.Drawing.Image)
        Me.Flight5Right.Location = New System.Drawing.Point(24, 8)
        Me.Flight5Right.Name = "Flight5Right"
        Me.Flight5Right.Size = New System.Drawing.Size(72, 32)
        Me.Flight5Right.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Flight5Right.TabIndex = 10
        Me.Flight5Right.TabStop = False
        Me.Flight5Right.Tag = "0"
        Me.Flight5Right.Visible = False
        '
        'Flight5Left
        '
        Me.Flight5Left.Image = CType(resources.GetObject("Flight5Left.Image"), System.Drawing.Image)
        Me.Flight5Left.Location = New System.Drawing.Point(112, 8)
        Me.Flight5Left.Name = "Flight5Left"
        Me.Flight5Left.Size = New System.Drawing.Size(72, 32)
        Me.Flight5Left.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Flight5Left.TabIndex = 11
        Me.Flight5Left.TabStop = False
        Me.Flight5Left.Tag = "0"
        Me.Flight5Left.Visible = False
        '
        'frmAirPlanesGallery
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(216, 168)
        Me.Controls.Add(Me.Flight5Left)
        Me.Controls.Add(Me.Flight5Right)
        Me.Controls.Add(Me.Flight4Left)
        Me.Controls.Add(Me.Flight4Right)
        Me.Controls.Add(Me.Flight3Right)
        Me.Controls.Add(Me.Flight3Left)
        Me.Controls.Add(Me.Flight2Right)
        Me.Controls.Add(Me.Flight2Left)
        Me.Controls.Add(Me.Flight1Left)
        Me.Controls.Add(Me.Flight1Right)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAirPlanesGallery"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmAirPlanesGallery"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.White
        Me.ResumeLayout(False)

    End Sub
End Class
