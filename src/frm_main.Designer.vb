<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllONToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllOFFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutSoftwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.lbl_runtime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbl_rundate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SerialPort = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.btn_CH8 = New System.Windows.Forms.Button()
        Me.btn_CH7 = New System.Windows.Forms.Button()
        Me.btn_CH6 = New System.Windows.Forms.Button()
        Me.btn_CH5 = New System.Windows.Forms.Button()
        Me.btn_CH4 = New System.Windows.Forms.Button()
        Me.btn_CH3 = New System.Windows.Forms.Button()
        Me.btn_CH2 = New System.Windows.Forms.Button()
        Me.btn_CH1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_refresh = New System.Windows.Forms.Button()
        Me.btn_connect = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cb_port = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lbl_mode = New System.Windows.Forms.Label()
        Me.btn_chk = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_swMode = New System.Windows.Forms.Button()
        Me.lbl_status1 = New System.Windows.Forms.Label()
        Me.lbl_status2 = New System.Windows.Forms.Label()
        Me.lbl_status3 = New System.Windows.Forms.Label()
        Me.lbl_status4 = New System.Windows.Forms.Label()
        Me.lbl_status8 = New System.Windows.Forms.Label()
        Me.lbl_status7 = New System.Windows.Forms.Label()
        Me.lbl_status6 = New System.Windows.Forms.Label()
        Me.lbl_status5 = New System.Windows.Forms.Label()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ControlToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(444, 24)
        Me.MenuStrip.TabIndex = 0
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ControlToolStripMenuItem
        '
        Me.ControlToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllONToolStripMenuItem, Me.AllOFFToolStripMenuItem})
        Me.ControlToolStripMenuItem.Name = "ControlToolStripMenuItem"
        Me.ControlToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ControlToolStripMenuItem.Text = "Control"
        '
        'AllONToolStripMenuItem
        '
        Me.AllONToolStripMenuItem.Name = "AllONToolStripMenuItem"
        Me.AllONToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AllONToolStripMenuItem.Text = "All ON"
        '
        'AllOFFToolStripMenuItem
        '
        Me.AllOFFToolStripMenuItem.Name = "AllOFFToolStripMenuItem"
        Me.AllOFFToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AllOFFToolStripMenuItem.Text = "All OFF"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckForUpdateToolStripMenuItem, Me.ToolStripMenuItem3, Me.AboutSoftwareToolStripMenuItem})
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'CheckForUpdateToolStripMenuItem
        '
        Me.CheckForUpdateToolStripMenuItem.Name = "CheckForUpdateToolStripMenuItem"
        Me.CheckForUpdateToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.CheckForUpdateToolStripMenuItem.Text = "Check for update..."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(171, 6)
        '
        'AboutSoftwareToolStripMenuItem
        '
        Me.AboutSoftwareToolStripMenuItem.Name = "AboutSoftwareToolStripMenuItem"
        Me.AboutSoftwareToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.AboutSoftwareToolStripMenuItem.Text = "About software"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbl_runtime, Me.ToolStripStatusLabel1, Me.lbl_rundate})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 439)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(444, 22)
        Me.StatusStrip.TabIndex = 1
        Me.StatusStrip.Text = "StatusStrip1"
        '
        'lbl_runtime
        '
        Me.lbl_runtime.Name = "lbl_runtime"
        Me.lbl_runtime.Size = New System.Drawing.Size(59, 17)
        Me.lbl_runtime.Text = "hh:mm:ss"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = "|"
        '
        'lbl_rundate
        '
        Me.lbl_rundate.Name = "lbl_rundate"
        Me.lbl_rundate.Size = New System.Drawing.Size(105, 17)
        Me.lbl_rundate.Text = "DD/MMMM/YYYY"
        '
        'SerialPort
        '
        '
        'Timer
        '
        '
        'btn_CH8
        '
        Me.btn_CH8.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_CH8.Location = New System.Drawing.Point(331, 305)
        Me.btn_CH8.Name = "btn_CH8"
        Me.btn_CH8.Size = New System.Drawing.Size(100, 100)
        Me.btn_CH8.TabIndex = 10
        Me.btn_CH8.Text = "CH8"
        Me.btn_CH8.UseVisualStyleBackColor = True
        '
        'btn_CH7
        '
        Me.btn_CH7.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_CH7.Location = New System.Drawing.Point(225, 305)
        Me.btn_CH7.Name = "btn_CH7"
        Me.btn_CH7.Size = New System.Drawing.Size(100, 100)
        Me.btn_CH7.TabIndex = 9
        Me.btn_CH7.Text = "CH7"
        Me.btn_CH7.UseVisualStyleBackColor = True
        '
        'btn_CH6
        '
        Me.btn_CH6.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_CH6.Location = New System.Drawing.Point(119, 305)
        Me.btn_CH6.Name = "btn_CH6"
        Me.btn_CH6.Size = New System.Drawing.Size(100, 100)
        Me.btn_CH6.TabIndex = 8
        Me.btn_CH6.Text = "CH6"
        Me.btn_CH6.UseVisualStyleBackColor = True
        '
        'btn_CH5
        '
        Me.btn_CH5.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_CH5.Location = New System.Drawing.Point(13, 305)
        Me.btn_CH5.Name = "btn_CH5"
        Me.btn_CH5.Size = New System.Drawing.Size(100, 100)
        Me.btn_CH5.TabIndex = 7
        Me.btn_CH5.Text = "CH5"
        Me.btn_CH5.UseVisualStyleBackColor = True
        '
        'btn_CH4
        '
        Me.btn_CH4.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_CH4.Location = New System.Drawing.Point(331, 149)
        Me.btn_CH4.Name = "btn_CH4"
        Me.btn_CH4.Size = New System.Drawing.Size(100, 100)
        Me.btn_CH4.TabIndex = 6
        Me.btn_CH4.Text = "CH4"
        Me.btn_CH4.UseVisualStyleBackColor = True
        '
        'btn_CH3
        '
        Me.btn_CH3.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_CH3.Location = New System.Drawing.Point(225, 149)
        Me.btn_CH3.Name = "btn_CH3"
        Me.btn_CH3.Size = New System.Drawing.Size(100, 100)
        Me.btn_CH3.TabIndex = 5
        Me.btn_CH3.Text = "CH3"
        Me.btn_CH3.UseVisualStyleBackColor = True
        '
        'btn_CH2
        '
        Me.btn_CH2.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_CH2.Location = New System.Drawing.Point(119, 149)
        Me.btn_CH2.Name = "btn_CH2"
        Me.btn_CH2.Size = New System.Drawing.Size(100, 100)
        Me.btn_CH2.TabIndex = 4
        Me.btn_CH2.Text = "CH2"
        Me.btn_CH2.UseVisualStyleBackColor = True
        '
        'btn_CH1
        '
        Me.btn_CH1.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_CH1.Location = New System.Drawing.Point(13, 149)
        Me.btn_CH1.Name = "btn_CH1"
        Me.btn_CH1.Size = New System.Drawing.Size(100, 100)
        Me.btn_CH1.TabIndex = 3
        Me.btn_CH1.Text = "CH1"
        Me.btn_CH1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_refresh)
        Me.GroupBox1.Controls.Add(Me.btn_connect)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cb_port)
        Me.GroupBox1.Location = New System.Drawing.Point(232, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 81)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Connection"
        '
        'btn_refresh
        '
        Me.btn_refresh.Location = New System.Drawing.Point(6, 46)
        Me.btn_refresh.Name = "btn_refresh"
        Me.btn_refresh.Size = New System.Drawing.Size(90, 23)
        Me.btn_refresh.TabIndex = 2
        Me.btn_refresh.Text = "Refresh"
        Me.btn_refresh.UseVisualStyleBackColor = True
        '
        'btn_connect
        '
        Me.btn_connect.Location = New System.Drawing.Point(104, 46)
        Me.btn_connect.Name = "btn_connect"
        Me.btn_connect.Size = New System.Drawing.Size(90, 23)
        Me.btn_connect.TabIndex = 1
        Me.btn_connect.Text = "Connect"
        Me.btn_connect.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "COM Port :"
        '
        'cb_port
        '
        Me.cb_port.FormattingEnabled = True
        Me.cb_port.Location = New System.Drawing.Point(73, 19)
        Me.cb_port.Name = "cb_port"
        Me.cb_port.Size = New System.Drawing.Size(121, 21)
        Me.cb_port.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lbl_mode)
        Me.GroupBox2.Controls.Add(Me.btn_chk)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.btn_swMode)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 27)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(214, 81)
        Me.GroupBox2.TabIndex = 34
        Me.GroupBox2.TabStop = False
        '
        'lbl_mode
        '
        Me.lbl_mode.Location = New System.Drawing.Point(55, 22)
        Me.lbl_mode.Name = "lbl_mode"
        Me.lbl_mode.Size = New System.Drawing.Size(152, 13)
        Me.lbl_mode.TabIndex = 35
        Me.lbl_mode.Text = "Active LOW"
        Me.lbl_mode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_chk
        '
        Me.btn_chk.Enabled = False
        Me.btn_chk.Location = New System.Drawing.Point(6, 46)
        Me.btn_chk.Name = "btn_chk"
        Me.btn_chk.Size = New System.Drawing.Size(90, 23)
        Me.btn_chk.TabIndex = 34
        Me.btn_chk.Text = "Check"
        Me.btn_chk.UseVisualStyleBackColor = True
        Me.btn_chk.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Mode :"
        '
        'btn_swMode
        '
        Me.btn_swMode.Location = New System.Drawing.Point(117, 46)
        Me.btn_swMode.Name = "btn_swMode"
        Me.btn_swMode.Size = New System.Drawing.Size(90, 23)
        Me.btn_swMode.TabIndex = 3
        Me.btn_swMode.Text = "Switch Mode"
        Me.btn_swMode.UseVisualStyleBackColor = True
        '
        'lbl_status1
        '
        Me.lbl_status1.BackColor = System.Drawing.Color.Red
        Me.lbl_status1.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_status1.Location = New System.Drawing.Point(13, 121)
        Me.lbl_status1.Name = "lbl_status1"
        Me.lbl_status1.Size = New System.Drawing.Size(100, 25)
        Me.lbl_status1.TabIndex = 35
        Me.lbl_status1.Text = "OFF"
        Me.lbl_status1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_status2
        '
        Me.lbl_status2.BackColor = System.Drawing.Color.Red
        Me.lbl_status2.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_status2.Location = New System.Drawing.Point(119, 121)
        Me.lbl_status2.Name = "lbl_status2"
        Me.lbl_status2.Size = New System.Drawing.Size(100, 25)
        Me.lbl_status2.TabIndex = 36
        Me.lbl_status2.Text = "OFF"
        Me.lbl_status2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_status3
        '
        Me.lbl_status3.BackColor = System.Drawing.Color.Red
        Me.lbl_status3.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_status3.Location = New System.Drawing.Point(225, 121)
        Me.lbl_status3.Name = "lbl_status3"
        Me.lbl_status3.Size = New System.Drawing.Size(100, 25)
        Me.lbl_status3.TabIndex = 37
        Me.lbl_status3.Text = "OFF"
        Me.lbl_status3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_status4
        '
        Me.lbl_status4.BackColor = System.Drawing.Color.Red
        Me.lbl_status4.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_status4.Location = New System.Drawing.Point(331, 121)
        Me.lbl_status4.Name = "lbl_status4"
        Me.lbl_status4.Size = New System.Drawing.Size(100, 25)
        Me.lbl_status4.TabIndex = 38
        Me.lbl_status4.Text = "OFF"
        Me.lbl_status4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_status8
        '
        Me.lbl_status8.BackColor = System.Drawing.Color.Red
        Me.lbl_status8.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_status8.Location = New System.Drawing.Point(331, 277)
        Me.lbl_status8.Name = "lbl_status8"
        Me.lbl_status8.Size = New System.Drawing.Size(100, 25)
        Me.lbl_status8.TabIndex = 42
        Me.lbl_status8.Text = "OFF"
        Me.lbl_status8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_status7
        '
        Me.lbl_status7.BackColor = System.Drawing.Color.Red
        Me.lbl_status7.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_status7.Location = New System.Drawing.Point(225, 277)
        Me.lbl_status7.Name = "lbl_status7"
        Me.lbl_status7.Size = New System.Drawing.Size(100, 25)
        Me.lbl_status7.TabIndex = 41
        Me.lbl_status7.Text = "OFF"
        Me.lbl_status7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_status6
        '
        Me.lbl_status6.BackColor = System.Drawing.Color.Red
        Me.lbl_status6.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_status6.Location = New System.Drawing.Point(119, 277)
        Me.lbl_status6.Name = "lbl_status6"
        Me.lbl_status6.Size = New System.Drawing.Size(100, 25)
        Me.lbl_status6.TabIndex = 40
        Me.lbl_status6.Text = "OFF"
        Me.lbl_status6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_status5
        '
        Me.lbl_status5.BackColor = System.Drawing.Color.Red
        Me.lbl_status5.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_status5.Location = New System.Drawing.Point(13, 277)
        Me.lbl_status5.Name = "lbl_status5"
        Me.lbl_status5.Size = New System.Drawing.Size(100, 25)
        Me.lbl_status5.TabIndex = 39
        Me.lbl_status5.Text = "OFF"
        Me.lbl_status5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'frm_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 461)
        Me.Controls.Add(Me.lbl_status8)
        Me.Controls.Add(Me.lbl_status7)
        Me.Controls.Add(Me.lbl_status6)
        Me.Controls.Add(Me.lbl_status5)
        Me.Controls.Add(Me.lbl_status4)
        Me.Controls.Add(Me.lbl_status3)
        Me.Controls.Add(Me.lbl_status2)
        Me.Controls.Add(Me.lbl_status1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_CH8)
        Me.Controls.Add(Me.btn_CH7)
        Me.Controls.Add(Me.btn_CH6)
        Me.Controls.Add(Me.btn_CH5)
        Me.Controls.Add(Me.btn_CH4)
        Me.Controls.Add(Me.btn_CH3)
        Me.Controls.Add(Me.btn_CH2)
        Me.Controls.Add(Me.btn_CH1)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "frm_main"
        Me.Text = "8 CH Serial Control :: Telnoto Electronics"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip As MenuStrip
    Friend WithEvents StatusStrip As StatusStrip
    Friend WithEvents SerialPort As IO.Ports.SerialPort
    Friend WithEvents Timer As Timer
    Friend WithEvents btn_CH8 As Button
    Friend WithEvents btn_CH7 As Button
    Friend WithEvents btn_CH6 As Button
    Friend WithEvents btn_CH5 As Button
    Friend WithEvents btn_CH4 As Button
    Friend WithEvents btn_CH3 As Button
    Friend WithEvents btn_CH2 As Button
    Friend WithEvents btn_CH1 As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cb_port As ComboBox
    Friend WithEvents btn_refresh As Button
    Friend WithEvents btn_connect As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents lbl_runtime As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents lbl_rundate As ToolStripStatusLabel
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lbl_status1 As Label
    Friend WithEvents lbl_status2 As Label
    Friend WithEvents lbl_status3 As Label
    Friend WithEvents lbl_status4 As Label
    Friend WithEvents lbl_status8 As Label
    Friend WithEvents lbl_status7 As Label
    Friend WithEvents lbl_status6 As Label
    Friend WithEvents lbl_status5 As Label
    Friend WithEvents CheckForUpdateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripSeparator
    Friend WithEvents AboutSoftwareToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lbl_mode As Label
    Friend WithEvents btn_chk As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents btn_swMode As Button
    Friend WithEvents ControlToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AllONToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AllOFFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
End Class
