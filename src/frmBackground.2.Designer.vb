Namespace Portuguese
Partial Class frmBackground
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
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents lblEnemy As System.Windows.Forms.Label
    Friend WithEvents lblMissiles As System.Windows.Forms.Label
    Friend WithEvents lblSpeed As System.Windows.Forms.Label
    Friend WithEvents lblLevel As System.Windows.Forms.Label
    Friend WithEvents lblScore As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuContinue As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.mnuContinue = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.lblEnemy = New System.Windows.Forms.Label
        Me.lblMissiles = New System.Windows.Forms.Label
        Me.lblSpeed = New System.Windows.Forms.Label
        Me.lblLeft = New System.Windows.Forms.Label
        Me.lblLevel = New System.Windows.Forms.Label
        Me.lblScore = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuContinue, Me.MenuItem2, Me.mnuExit})
        '
        'mnuContinue
        '
        Me.mnuContinue.Index = 0
        Me.mnuContinue.Text = "Continue"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 2
        Me.mnuExit.Text = "Exit Fighter"
        '
        'lblEnemy
        '
        Me.lblEnemy.BackColor = System.Drawing.Color.Navy
        Me.lblEnemy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEnemy.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblEnemy.ForeColor = System.Drawing.Color.White
        Me.lblEnemy.Location = New System.Drawing.Point(28, 28)
        Me.lblEnemy.Name = "lblEnemy"
        Me.lblEnemy.Size = New System.Drawing.Size(108, 23)
        Me.lblEnemy.TabIndex = 30
        Me.lblEnemy.Text = "Inimigos:"
        Me.lblEnemy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMissiles
        '
        Me.lblMissiles.BackColor = System.Drawing.Color.Navy
        Me.lblMissiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMissiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblMissiles.ForeColor = System.Drawing.Color.White
        Me.lblMissiles.Location = New System.Drawing.Point(28, 54)
        Me.lblMissiles.Name = "lblMissiles"
        Me.lblMissiles.Size = New System.Drawing.Size(108, 23)
        Me.lblMissiles.TabIndex = 31
        Me.lblMissiles.Text = "Misséis:"
        Me.lblMissiles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpeed
        '
        Me.lblSpeed.BackColor = System.Drawing.Color.Navy
        Me.lblSpeed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSpeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSpeed.ForeColor = System.Drawing.Color.White
        Me.lblSpeed.Location = New System.Drawing.Point(28, 110)
        Me.lblSpeed.Name = "lblSpeed"
        Me.lblSpeed.Size = New System.Drawing.Size(96, 23)
        Me.lblSpeed.TabIndex = 32
        Me.lblSpeed.Text = "Speed :"
        Me.lblSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.Gray
        Me.lblLeft.Location = New System.Drawing.Point(4, 28)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(22, 74)
        Me.lblLeft.TabIndex = 33
        Me.lblLeft.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLevel
        '
        Me.lblLevel.BackColor = System.Drawing.Color.Crimson
        Me.lblLevel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblLevel.ForeColor = System.Drawing.Color.White
        Me.lblLevel.Location = New System.Drawing.Point(4, 4)
        Me.lblLevel.Name = "lblLevel"
        Me.lblLevel.Size = New System.Drawing.Size(132, 22)
        Me.lblLevel.TabIndex = 34
        Me.lblLevel.Text = "Nível:"
        Me.lblLevel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblScore
        '
        Me.lblScore.BackColor = System.Drawing.Color.Navy
        Me.lblScore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblScore.ForeColor = System.Drawing.Color.White
        Me.lblScore.Location = New System.Drawing.Point(28, 80)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(108, 23)
        Me.lblScore.TabIndex = 35
        Me.lblScore.Text = "Placar:"
        Me.lblScore.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmBackground
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(142, 108)
        Me.ContextMenu = Me.ContextMenu1
        Me.Controls.Add(Me.lblScore)
        Me.Controls.Add(Me.lblLevel)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblSpeed)
        Me.Controls.Add(Me.lblMissiles)
        Me.Controls.Add(Me.lblEnemy)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmBackground"
        Me.Opacity = 0.85
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmBackground"
        Me.ResumeLayout(False)

    End Sub

End Class

End Namespace
