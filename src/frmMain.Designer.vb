Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents tmrMain As System.Windows.Forms.Timer
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents tmrRocket As System.Windows.Forms.Timer
    Friend WithEvents PicHunter As System.Windows.Forms.PictureBox
    Friend WithEvents tmrPlane As System.Windows.Forms.Timer
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuRestart As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSound As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.mnuRestart = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuSound = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.tmrMain = New System.Windows.Forms.Timer(Me.components)
        Me.tmrRocket = New System.Windows.Forms.Timer(Me.components)
        Me.tmrPlane = New System.Windows.Forms.Timer(Me.components)
        Me.PicHunter = New System.Windows.Forms.PictureBox
        CType(Me.PicHunter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NotifyIcon
        '
        Me.NotifyIcon.ContextMenu = Me.ContextMenu1
        Me.NotifyIcon.Icon = CType(resources.GetObject("NotifyIcon.Icon"), System.Drawing.Icon)
        Me.NotifyIcon.Text = "Flight Control"
        Me.NotifyIcon.Visible = True
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRestart, Me.MenuItem4, Me.mnuSound, Me.MenuItem6, Me.mnuExit})
        '
        'mnuRestart
        '
        Me.mnuRestart.Index = 0
        Me.mnuRestart.Text = "Restart"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "-"
        '
        'mnuSound
        '
        Me.mnuSound.Checked = True
        Me.mnuSound.Index = 2
        Me.mnuSound.Text = "Sound"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 3
        Me.MenuItem6.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 4
        Me.mnuExit.Text = "Exit Fighter"
        '
        'tmrMain
        '
        Me.tmrMain.Enabled = True
        Me.tmrMain.Interval = 30
        '
        'tmrRocket
        '
        Me.tmrRocket.Enabled = True
        Me.tmrRocket.Interval = 30
        '
        'tmrPlane
        '
        Me.tmrPlane.Enabled = True
        '
        'PicHunter
        '
        Me.PicHunter.ContextMenu = Me.ContextMenu1
        Me.PicHunter.Image = Global.Fighter.My.Resources.Resources.sai11
        Me.PicHunter.Location = New System.Drawing.Point(76, 55)
        Me.PicHunter.Name = "PicHunter"
        Me.PicHunter.Size = New System.Drawing.Size(274, 136)
        Me.PicHunter.TabIndex = 0
        Me.PicHunter.TabStop = False
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(451, 208)
        Me.Controls.Add(Me.PicHunter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Fighter"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.White
        CType(Me.PicHunter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
