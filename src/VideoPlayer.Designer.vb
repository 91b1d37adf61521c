<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VideoPlayer
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Stops = New System.Windows.Forms.PictureBox()
        Me.PlayOrPause = New System.Windows.Forms.PictureBox()
        Me.Open = New System.Windows.Forms.PictureBox()
        Me.Progress = New System.Windows.Forms.Panel()
        Me.Times = New System.Windows.Forms.Label()
        Me.BackS = New System.Windows.Forms.PictureBox()
        Me.Screen = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.gotoT = New System.Windows.Forms.Label()
        Me.VS = New System.Windows.Forms.Label()
        Me.ABs = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.Stops, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlayOrPause, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Open, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Progress.SuspendLayout()
        CType(Me.BackS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 381)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(596, 24)
        Me.Panel1.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Stops, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PlayOrPause, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Open, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Progress, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BackS, 4, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(596, 24)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Stops
        '
        Me.Stops.BackgroundImage = My.Resources.Resources._694
        Me.Stops.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Stops.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Stops.Location = New System.Drawing.Point(3, 3)
        Me.Stops.Name = "Stops"
        Me.Stops.Size = New System.Drawing.Size(18, 18)
        Me.Stops.TabIndex = 3
        Me.Stops.TabStop = False
        '
        'PlayOrPause
        '
        Me.PlayOrPause.BackgroundImage = My.Resources.Resources._679
        Me.PlayOrPause.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PlayOrPause.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PlayOrPause.Location = New System.Drawing.Point(27, 3)
        Me.PlayOrPause.Name = "PlayOrPause"
        Me.PlayOrPause.Size = New System.Drawing.Size(18, 18)
        Me.PlayOrPause.TabIndex = 0
        Me.PlayOrPause.TabStop = False
        '
        'Open
        '
        Me.Open.BackgroundImage = My.Resources.Resources.folder_open
        Me.Open.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Open.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Open.Location = New System.Drawing.Point(551, 3)
        Me.Open.Name = "Open"
        Me.Open.Size = New System.Drawing.Size(18, 18)
        Me.Open.TabIndex = 1
        Me.Open.TabStop = False
        '
        'Progress
        '
        Me.Progress.BackColor = System.Drawing.Color.Transparent
        Me.Progress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Progress.Controls.Add(Me.Times)
        Me.Progress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Progress.Location = New System.Drawing.Point(51, 3)
        Me.Progress.Name = "Progress"
        Me.Progress.Size = New System.Drawing.Size(494, 18)
        Me.Progress.TabIndex = 2
        '
        'Times
        '
        Me.Times.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Times.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Times.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Times.ForeColor = System.Drawing.Color.Black
        Me.Times.Location = New System.Drawing.Point(0, 0)
        Me.Times.Margin = New System.Windows.Forms.Padding(0)
        Me.Times.Name = "Times"
        Me.Times.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Times.Size = New System.Drawing.Size(492, 16)
        Me.Times.TabIndex = 0
        Me.Times.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BackS
        '
        Me.BackS.BackgroundImage = My.Resources.Resources._142
        Me.BackS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BackS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BackS.Location = New System.Drawing.Point(575, 3)
        Me.BackS.Name = "BackS"
        Me.BackS.Padding = New System.Windows.Forms.Padding(5)
        Me.BackS.Size = New System.Drawing.Size(18, 18)
        Me.BackS.TabIndex = 1
        Me.BackS.TabStop = False
        '
        'Screen
        '
        Me.Screen.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Screen.Location = New System.Drawing.Point(135, 138)
        Me.Screen.Name = "Screen"
        Me.Screen.Size = New System.Drawing.Size(140, 152)
        Me.Screen.TabIndex = 1
        Me.Screen.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'gotoT
        '
        Me.gotoT.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.gotoT.AutoSize = True
        Me.gotoT.BackColor = System.Drawing.Color.White
        Me.gotoT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gotoT.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.gotoT.ForeColor = System.Drawing.Color.Black
        Me.gotoT.Location = New System.Drawing.Point(125, 355)
        Me.gotoT.Margin = New System.Windows.Forms.Padding(0)
        Me.gotoT.Name = "gotoT"
        Me.gotoT.Size = New System.Drawing.Size(58, 19)
        Me.gotoT.TabIndex = 2
        Me.gotoT.Text = "00:00:00"
        Me.gotoT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.gotoT.Visible = False
        '
        'VS
        '
        Me.VS.AutoSize = True
        Me.VS.BackColor = System.Drawing.Color.Transparent
        Me.VS.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.VS.ForeColor = System.Drawing.Color.Gray
        Me.VS.Location = New System.Drawing.Point(5, 60)
        Me.VS.Name = "VS"
        Me.VS.Size = New System.Drawing.Size(55, 17)
        Me.VS.TabIndex = 0
        Me.VS.Text = "Version"
        '
        'ABs
        '
        Me.ABs.BackColor = System.Drawing.Color.Transparent
        Me.ABs.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ABs.ForeColor = System.Drawing.Color.Gray
        Me.ABs.Location = New System.Drawing.Point(5, 5)
        Me.ABs.Name = "ABs"
        Me.ABs.Size = New System.Drawing.Size(151, 55)
        Me.ABs.TabIndex = 1
        Me.ABs.Text = "AutoCAD VideoPlayer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "garvivel 版权所有" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "QQ:123456789"
        '
        'VideoPlayer
        '
        Me.AllowDrop = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.gotoT)
        Me.Controls.Add(Me.Screen)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.VS)
        Me.Controls.Add(Me.ABs)
        Me.DoubleBuffered = True
        Me.Name = "VideoPlayer"
        Me.Size = New System.Drawing.Size(596, 405)
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.Stops, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlayOrPause, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Open, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Progress.ResumeLayout(False)
        CType(Me.BackS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PlayOrPause As System.Windows.Forms.PictureBox
    Friend WithEvents Open As System.Windows.Forms.PictureBox
    Friend WithEvents Screen As System.Windows.Forms.Panel
    Friend WithEvents Progress As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Times As System.Windows.Forms.Label
    Friend WithEvents Stops As System.Windows.Forms.PictureBox
    Friend WithEvents BackS As System.Windows.Forms.PictureBox
    Friend WithEvents gotoT As System.Windows.Forms.Label
    Friend WithEvents VS As System.Windows.Forms.Label
    Friend WithEvents ABs As System.Windows.Forms.Label

End Class
