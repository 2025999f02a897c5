<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IOSrotor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelA = New System.Windows.Forms.Panel()
        Me.lblA = New System.Windows.Forms.Label()
        Me.picA = New System.Windows.Forms.PictureBox()
        Me.PanelB = New System.Windows.Forms.Panel()
        Me.lblB = New System.Windows.Forms.Label()
        Me.picB = New System.Windows.Forms.PictureBox()
        Me.PanelC = New System.Windows.Forms.Panel()
        Me.lblC = New System.Windows.Forms.Label()
        Me.picC = New System.Windows.Forms.PictureBox()
        Me.PanelA.SuspendLayout()
        CType(Me.picA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelB.SuspendLayout()
        CType(Me.picB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelC.SuspendLayout()
        CType(Me.picC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelA
        '
        Me.PanelA.BackColor = System.Drawing.Color.Transparent
        Me.PanelA.Controls.Add(Me.lblA)
        Me.PanelA.Controls.Add(Me.picA)
        Me.PanelA.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelA.Location = New System.Drawing.Point(0, 0)
        Me.PanelA.Name = "PanelA"
        Me.PanelA.Size = New System.Drawing.Size(148, 33)
        Me.PanelA.TabIndex = 1
        '
        'lblA
        '
        Me.lblA.Location = New System.Drawing.Point(175, 2)
        Me.lblA.Name = "lblA"
        Me.lblA.Size = New System.Drawing.Size(56, 28)
        Me.lblA.TabIndex = 2
        '
        'picA
        '
        Me.picA.Location = New System.Drawing.Point(-1, 1)
        Me.picA.Name = "picA"
        Me.picA.Size = New System.Drawing.Size(148, 29)
        Me.picA.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picA.TabIndex = 1
        Me.picA.TabStop = False
        Me.picA.Visible = False
        '
        'PanelB
        '
        Me.PanelB.BackColor = System.Drawing.Color.Transparent
        Me.PanelB.BackgroundImage = Global.TalvaLio.My.Resources.Resources.SelectorBack
        Me.PanelB.Controls.Add(Me.lblB)
        Me.PanelB.Controls.Add(Me.picB)
        Me.PanelB.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelB.Location = New System.Drawing.Point(0, 33)
        Me.PanelB.Name = "PanelB"
        Me.PanelB.Size = New System.Drawing.Size(148, 31)
        Me.PanelB.TabIndex = 0
        Me.PanelB.TabStop = True
        '
        'lblB
        '
        Me.lblB.Location = New System.Drawing.Point(186, 2)
        Me.lblB.Name = "lblB"
        Me.lblB.Size = New System.Drawing.Size(150, 31)
        Me.lblB.TabIndex = 2
        Me.lblB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picB
        '
        Me.picB.Location = New System.Drawing.Point(-2, -1)
        Me.picB.Name = "picB"
        Me.picB.Size = New System.Drawing.Size(150, 33)
        Me.picB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picB.TabIndex = 1
        Me.picB.TabStop = False
        Me.picB.Visible = False
        '
        'PanelC
        '
        Me.PanelC.BackColor = System.Drawing.Color.Transparent
        Me.PanelC.Controls.Add(Me.lblC)
        Me.PanelC.Controls.Add(Me.picC)
        Me.PanelC.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelC.Location = New System.Drawing.Point(0, 64)
        Me.PanelC.Name = "PanelC"
        Me.PanelC.Size = New System.Drawing.Size(148, 33)
        Me.PanelC.TabIndex = 2
        '
        'lblC
        '
        Me.lblC.Location = New System.Drawing.Point(156, 1)
        Me.lblC.Name = "lblC"
        Me.lblC.Size = New System.Drawing.Size(150, 33)
        Me.lblC.TabIndex = 1
        Me.lblC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picC
        '
        Me.picC.Location = New System.Drawing.Point(0, 0)
        Me.picC.Name = "picC"
        Me.picC.Size = New System.Drawing.Size(150, 33)
        Me.picC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picC.TabIndex = 0
        Me.picC.TabStop = False
        Me.picC.Visible = False
        '
        'IOSrotor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.TalvaLio.My.Resources.Resources.silverB
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls.Add(Me.PanelB)
        Me.Controls.Add(Me.PanelA)
        Me.Controls.Add(Me.PanelC)
        Me.DoubleBuffered = True
        Me.Name = "IOSrotor"
        Me.Size = New System.Drawing.Size(148, 97)
        Me.PanelA.ResumeLayout(False)
        CType(Me.picA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelB.ResumeLayout(False)
        CType(Me.picB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelC.ResumeLayout(False)
        CType(Me.picC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents PanelA As System.Windows.Forms.Panel
    Private WithEvents PanelB As System.Windows.Forms.Panel
    Private WithEvents PanelC As System.Windows.Forms.Panel
    Private WithEvents picC As System.Windows.Forms.PictureBox
    Private WithEvents lblA As System.Windows.Forms.Label
    Private WithEvents picA As System.Windows.Forms.PictureBox
    Private WithEvents lblB As System.Windows.Forms.Label
    Private WithEvents picB As System.Windows.Forms.PictureBox
    Private WithEvents lblC As System.Windows.Forms.Label

End Class
