<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.PollingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SATToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.USBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LSBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StarterSDRConsole1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SDRC1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SDRC2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SerialPort2 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PollingToolStripMenuItem, Me.SATToolStripMenuItem, Me.ModeToolStripMenuItem, Me.StarterSDRConsole1ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.MenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MenuStrip1.Size = New System.Drawing.Size(663, 28)
        Me.MenuStrip1.TabIndex = 89
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'PollingToolStripMenuItem
        '
        Me.PollingToolStripMenuItem.BackColor = System.Drawing.Color.Aqua
        Me.PollingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MsToolStripMenuItem, Me.NoneToolStripMenuItem})
        Me.PollingToolStripMenuItem.Name = "PollingToolStripMenuItem"
        Me.PollingToolStripMenuItem.Size = New System.Drawing.Size(54, 24)
        Me.PollingToolStripMenuItem.Text = "POLL"
        '
        'MsToolStripMenuItem
        '
        Me.MsToolStripMenuItem.BackColor = System.Drawing.Color.LawnGreen
        Me.MsToolStripMenuItem.Name = "MsToolStripMenuItem"
        Me.MsToolStripMenuItem.Size = New System.Drawing.Size(109, 24)
        Me.MsToolStripMenuItem.Text = "Start"
        '
        'NoneToolStripMenuItem
        '
        Me.NoneToolStripMenuItem.BackColor = System.Drawing.Color.Red
        Me.NoneToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.NoneToolStripMenuItem.Name = "NoneToolStripMenuItem"
        Me.NoneToolStripMenuItem.Size = New System.Drawing.Size(109, 24)
        Me.NoneToolStripMenuItem.Text = "Stop"
        '
        'SATToolStripMenuItem
        '
        Me.SATToolStripMenuItem.BackColor = System.Drawing.Color.Gold
        Me.SATToolStripMenuItem.Name = "SATToolStripMenuItem"
        Me.SATToolStripMenuItem.Size = New System.Drawing.Size(46, 24)
        Me.SATToolStripMenuItem.Text = "SAT"
        '
        'ModeToolStripMenuItem
        '
        Me.ModeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.USBToolStripMenuItem, Me.LSBToolStripMenuItem, Me.FMToolStripMenuItem, Me.AMToolStripMenuItem})
        Me.ModeToolStripMenuItem.Name = "ModeToolStripMenuItem"
        Me.ModeToolStripMenuItem.Size = New System.Drawing.Size(64, 24)
        Me.ModeToolStripMenuItem.Text = "MODE"
        '
        'USBToolStripMenuItem
        '
        Me.USBToolStripMenuItem.Name = "USBToolStripMenuItem"
        Me.USBToolStripMenuItem.Size = New System.Drawing.Size(105, 24)
        Me.USBToolStripMenuItem.Text = "USB"
        '
        'LSBToolStripMenuItem
        '
        Me.LSBToolStripMenuItem.Name = "LSBToolStripMenuItem"
        Me.LSBToolStripMenuItem.Size = New System.Drawing.Size(105, 24)
        Me.LSBToolStripMenuItem.Text = "LSB"
        '
        'FMToolStripMenuItem
        '
        Me.FMToolStripMenuItem.Name = "FMToolStripMenuItem"
        Me.FMToolStripMenuItem.Size = New System.Drawing.Size(105, 24)
        Me.FMToolStripMenuItem.Text = "FM"
        '
        'AMToolStripMenuItem
        '
        Me.AMToolStripMenuItem.Name = "AMToolStripMenuItem"
        Me.AMToolStripMenuItem.Size = New System.Drawing.Size(105, 24)
        Me.AMToolStripMenuItem.Text = "AM"
        '
        'StarterSDRConsole1ToolStripMenuItem
        '
        Me.StarterSDRConsole1ToolStripMenuItem.BackColor = System.Drawing.Color.Lime
        Me.StarterSDRConsole1ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SDRC1ToolStripMenuItem, Me.SDRC2ToolStripMenuItem})
        Me.StarterSDRConsole1ToolStripMenuItem.Name = "StarterSDRConsole1ToolStripMenuItem"
        Me.StarterSDRConsole1ToolStripMenuItem.Size = New System.Drawing.Size(158, 24)
        Me.StarterSDRConsole1ToolStripMenuItem.Text = "Starter SDR Console "
        '
        'SDRC1ToolStripMenuItem
        '
        Me.SDRC1ToolStripMenuItem.BackColor = System.Drawing.Color.Lime
        Me.SDRC1ToolStripMenuItem.Name = "SDRC1ToolStripMenuItem"
        Me.SDRC1ToolStripMenuItem.Size = New System.Drawing.Size(127, 24)
        Me.SDRC1ToolStripMenuItem.Text = "SDRC 1"
        '
        'SDRC2ToolStripMenuItem
        '
        Me.SDRC2ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.SDRC2ToolStripMenuItem.Name = "SDRC2ToolStripMenuItem"
        Me.SDRC2ToolStripMenuItem.Size = New System.Drawing.Size(127, 24)
        Me.SDRC2ToolStripMenuItem.Text = "SDRC 2"
        '
        'SerialPort2
        '
        Me.SerialPort2.BaudRate = 57600
        Me.SerialPort2.PortName = "COM14"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(444, 39)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(61, 46)
        Me.Button3.TabIndex = 95
        Me.Button3.Text = "AM"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Red
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(516, 39)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(61, 46)
        Me.Button4.TabIndex = 96
        Me.Button4.Text = "LSB"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.SystemColors.Control
        Me.Button8.Location = New System.Drawing.Point(371, 91)
        Me.Button8.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(61, 42)
        Me.Button8.TabIndex = 100
        Me.Button8.Text = "<<<"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.SystemColors.Control
        Me.Button9.Location = New System.Drawing.Point(444, 91)
        Me.Button9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(61, 42)
        Me.Button9.TabIndex = 101
        Me.Button9.Text = "<<"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.SystemColors.Control
        Me.Button10.Location = New System.Drawing.Point(587, 91)
        Me.Button10.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(61, 42)
        Me.Button10.TabIndex = 102
        Me.Button10.Text = ">>>"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 25)
        Me.Label1.TabIndex = 103
        Me.Label1.Text = "Doppler:"
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.SystemColors.Control
        Me.Button12.Location = New System.Drawing.Point(516, 91)
        Me.Button12.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(61, 42)
        Me.Button12.TabIndex = 105
        Me.Button12.Text = ">>"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'NumericUpDown10
        '
        Me.NumericUpDown10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.NumericUpDown10.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NumericUpDown10.ForeColor = System.Drawing.Color.Red
        Me.NumericUpDown10.Location = New System.Drawing.Point(127, 92)
        Me.NumericUpDown10.Margin = New System.Windows.Forms.Padding(4)
        Me.NumericUpDown10.Maximum = New Decimal(New Integer() {150, 0, 0, 0})
        Me.NumericUpDown10.Name = "NumericUpDown10"
        Me.NumericUpDown10.Size = New System.Drawing.Size(235, 38)
        Me.NumericUpDown10.TabIndex = 106
        Me.NumericUpDown10.TabStop = False
        Me.NumericUpDown10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.BackColor = System.Drawing.Color.Gray
        Me.NumericUpDown1.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NumericUpDown1.ForeColor = System.Drawing.Color.White
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown1.Location = New System.Drawing.Point(127, 39)
        Me.NumericUpDown1.Margin = New System.Windows.Forms.Padding(4)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(235, 38)
        Me.NumericUpDown1.TabIndex = 107
        Me.NumericUpDown1.TabStop = False
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown1.ThousandsSeparator = True
        Me.NumericUpDown1.Value = New Decimal(New Integer() {100000000, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 25)
        Me.Label2.TabIndex = 108
        Me.Label2.Text = "Freq.: "
        '
        'Timer2
        '
        Me.Timer2.Interval = 300
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(584, 39)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 46)
        Me.Button1.TabIndex = 109
        Me.Button1.Text = "RX"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Red
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(371, 39)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(61, 46)
        Me.Button2.TabIndex = 110
        Me.Button2.Text = "TX"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(663, 146)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.NumericUpDown10)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = "SDR CC - pelvelin LEO sats controller"
        Me.TopMost = True
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents USBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LSBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SerialPort2 As System.IO.Ports.SerialPort
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents PollingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents SATToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents StarterSDRConsole1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SDRC1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SDRC2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
