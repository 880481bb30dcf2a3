<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents btn11 As MichyPrima.ManilaDotNetSDK.ManilaButton
    Friend WithEvents btn12 As MichyPrima.ManilaDotNetSDK.ManilaButton
    Friend WithEvents btn13 As MichyPrima.ManilaDotNetSDK.ManilaButton
    Friend WithEvents btn21 As MichyPrima.ManilaDotNetSDK.ManilaButton
    Friend WithEvents btn22 As MichyPrima.ManilaDotNetSDK.ManilaButton
    Friend WithEvents btn23 As MichyPrima.ManilaDotNetSDK.ManilaButton
    Friend WithEvents btn31 As MichyPrima.ManilaDotNetSDK.ManilaButton
    Friend WithEvents btn32 As MichyPrima.ManilaDotNetSDK.ManilaButton
    Friend WithEvents btn33 As MichyPrima.ManilaDotNetSDK.ManilaButton
    Friend WithEvents ManilaHeader1 As MichyPrima.ManilaDotNetSDK.ManilaHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblNaechster As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents btnNeuesSpiel As MichyPrima.ManilaDotNetSDK.ManilaButton
    Friend WithEvents lblGewinneO As System.Windows.Forms.Label
    Friend WithEvents lblGewinneX As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnResettStats As MichyPrima.ManilaDotNetSDK.ManilaButton
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.btn11 = New MichyPrima.ManilaDotNetSDK.ManilaButton
        Me.btn12 = New MichyPrima.ManilaDotNetSDK.ManilaButton
        Me.btn13 = New MichyPrima.ManilaDotNetSDK.ManilaButton
        Me.btn21 = New MichyPrima.ManilaDotNetSDK.ManilaButton
        Me.btn22 = New MichyPrima.ManilaDotNetSDK.ManilaButton
        Me.btn23 = New MichyPrima.ManilaDotNetSDK.ManilaButton
        Me.btn31 = New MichyPrima.ManilaDotNetSDK.ManilaButton
        Me.btn32 = New MichyPrima.ManilaDotNetSDK.ManilaButton
        Me.btn33 = New MichyPrima.ManilaDotNetSDK.ManilaButton
        Me.ManilaHeader1 = New MichyPrima.ManilaDotNetSDK.ManilaHeader
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblNaechster = New System.Windows.Forms.Label
        Me.btnNeuesSpiel = New MichyPrima.ManilaDotNetSDK.ManilaButton
        Me.lblGewinneO = New System.Windows.Forms.Label
        Me.lblGewinneX = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnResettStats = New MichyPrima.ManilaDotNetSDK.ManilaButton
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Exit"
        '
        'btn11
        '
        Me.btn11.Location = New System.Drawing.Point(45, 74)
        Me.btn11.Name = "btn11"
        Me.btn11.Size = New System.Drawing.Size(45, 45)
        Me.btn11.TabIndex = 0
        Me.btn11.Text = ""
        '
        'btn12
        '
        Me.btn12.Location = New System.Drawing.Point(96, 74)
        Me.btn12.Name = "btn12"
        Me.btn12.Size = New System.Drawing.Size(45, 45)
        Me.btn12.TabIndex = 1
        Me.btn12.Text = ""
        '
        'btn13
        '
        Me.btn13.Location = New System.Drawing.Point(149, 74)
        Me.btn13.Name = "btn13"
        Me.btn13.Size = New System.Drawing.Size(45, 45)
        Me.btn13.TabIndex = 2
        Me.btn13.Text = ""
        '
        'btn21
        '
        Me.btn21.Location = New System.Drawing.Point(45, 125)
        Me.btn21.Name = "btn21"
        Me.btn21.Size = New System.Drawing.Size(45, 45)
        Me.btn21.TabIndex = 3
        Me.btn21.Text = ""
        '
        'btn22
        '
        Me.btn22.Location = New System.Drawing.Point(96, 125)
        Me.btn22.Name = "btn22"
        Me.btn22.Size = New System.Drawing.Size(45, 45)
        Me.btn22.TabIndex = 4
        Me.btn22.Text = ""
        '
        'btn23
        '
        Me.btn23.Location = New System.Drawing.Point(149, 125)
        Me.btn23.Name = "btn23"
        Me.btn23.Size = New System.Drawing.Size(45, 45)
        Me.btn23.TabIndex = 5
        Me.btn23.Text = ""
        '
        'btn31
        '
        Me.btn31.Location = New System.Drawing.Point(45, 176)
        Me.btn31.Name = "btn31"
        Me.btn31.Size = New System.Drawing.Size(45, 45)
        Me.btn31.TabIndex = 6
        Me.btn31.Text = ""
        '
        'btn32
        '
        Me.btn32.Location = New System.Drawing.Point(96, 176)
        Me.btn32.Name = "btn32"
        Me.btn32.Size = New System.Drawing.Size(45, 45)
        Me.btn32.TabIndex = 7
        Me.btn32.Text = ""
        '
        'btn33
        '
        Me.btn33.Location = New System.Drawing.Point(149, 176)
        Me.btn33.Name = "btn33"
        Me.btn33.Size = New System.Drawing.Size(45, 45)
        Me.btn33.TabIndex = 8
        Me.btn33.Text = ""
        '
        'ManilaHeader1
        '
        Me.ManilaHeader1.Location = New System.Drawing.Point(0, 0)
        Me.ManilaHeader1.Name = "ManilaHeader1"
        Me.ManilaHeader1.Size = New System.Drawing.Size(240, 33)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(45, 235)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 15)
        Me.Label2.Text = "Nächster Spieler:"
        '
        'lblNaechster
        '
        Me.lblNaechster.Location = New System.Drawing.Point(147, 235)
        Me.lblNaechster.Name = "lblNaechster"
        Me.lblNaechster.Size = New System.Drawing.Size(36, 15)
        '
        'btnNeuesSpiel
        '
        Me.btnNeuesSpiel.Location = New System.Drawing.Point(5, 45)
        Me.btnNeuesSpiel.Name = "btnNeuesSpiel"
        Me.btnNeuesSpiel.Size = New System.Drawing.Size(229, 19)
        Me.btnNeuesSpiel.TabIndex = 15
        Me.btnNeuesSpiel.Text = "Neues Spiel"
        '
        'lblGewinneO
        '
        Me.lblGewinneO.Location = New System.Drawing.Point(180, 262)
        Me.lblGewinneO.Name = "lblGewinneO"
        Me.lblGewinneO.Size = New System.Drawing.Size(24, 15)
        Me.lblGewinneO.Text = "0"
        '
        'lblGewinneX
        '
        Me.lblGewinneX.Location = New System.Drawing.Point(96, 262)
        Me.lblGewinneX.Name = "lblGewinneX"
        Me.lblGewinneX.Size = New System.Drawing.Size(24, 15)
        Me.lblGewinneX.Text = "0"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(119, 262)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 15)
        Me.Label3.Text = "Spieler O:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(35, 262)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 15)
        Me.Label1.Text = "Spieler X:"
        '
        'btnResettStats
        '
        Me.btnResettStats.Location = New System.Drawing.Point(5, 289)
        Me.btnResettStats.Name = "btnResettStats"
        Me.btnResettStats.Size = New System.Drawing.Size(229, 19)
        Me.btnResettStats.TabIndex = 19
        Me.btnResettStats.Text = "Resett"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Info"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96, 96)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 400)
        Me.Controls.Add(Me.btnResettStats)
        Me.Controls.Add(Me.lblGewinneO)
        Me.Controls.Add(Me.lblGewinneX)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnNeuesSpiel)
        Me.Controls.Add(Me.lblNaechster)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ManilaHeader1)
        Me.Controls.Add(Me.btn33)
        Me.Controls.Add(Me.btn32)
        Me.Controls.Add(Me.btn31)
        Me.Controls.Add(Me.btn23)
        Me.Controls.Add(Me.btn22)
        Me.Controls.Add(Me.btn21)
        Me.Controls.Add(Me.btn13)
        Me.Controls.Add(Me.btn12)
        Me.Controls.Add(Me.btn11)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mainMenu1
        Me.Name = "Form1"
        Me.Text = "TicTacToe-0.1 Beta"
        Me.ResumeLayout(False)

    End Sub

End Class
