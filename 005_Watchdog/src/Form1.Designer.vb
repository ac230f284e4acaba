<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (Not components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Windows Form Designer generated code"

    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.button2 = New System.Windows.Forms.Button
        Me.button18 = New System.Windows.Forms.Button
        Me.label22 = New System.Windows.Forms.Label
        Me.label21 = New System.Windows.Forms.Label
        Me.label20 = New System.Windows.Forms.Label
        Me.TB_IPAddress_0 = New System.Windows.Forms.TextBox
        Me.label19 = New System.Windows.Forms.Label
        Me.TB_IPAddress_1 = New System.Windows.Forms.TextBox
        Me.groupBox1 = New System.Windows.Forms.GroupBox
        Me.label3 = New System.Windows.Forms.Label
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TB_IPAddress_3 = New System.Windows.Forms.TextBox
        Me.TB_IPAddress_2 = New System.Windows.Forms.TextBox
        Me.groupBox3 = New System.Windows.Forms.GroupBox
        Me.label2 = New System.Windows.Forms.Label
        Me.groupBox2 = New System.Windows.Forms.GroupBox
        Me.label1 = New System.Windows.Forms.Label
        Me.button1 = New System.Windows.Forms.Button
        Me.groupBox1.SuspendLayout()
        Me.groupBox3.SuspendLayout()
        Me.groupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'button2
        '
        Me.button2.Enabled = False
        Me.button2.Location = New System.Drawing.Point(456, 166)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(96, 24)
        Me.button2.TabIndex = 32
        Me.button2.Text = "Stop watchdog"
        '
        'button18
        '
        Me.button18.Enabled = False
        Me.button18.Location = New System.Drawing.Point(312, 166)
        Me.button18.Name = "button18"
        Me.button18.Size = New System.Drawing.Size(136, 24)
        Me.button18.TabIndex = 30
        Me.button18.Text = "Set digital output high"
        '
        'label22
        '
        Me.label22.Location = New System.Drawing.Point(408, 142)
        Me.label22.Name = "label22"
        Me.label22.Size = New System.Drawing.Size(16, 16)
        Me.label22.TabIndex = 37
        Me.label22.Text = "."
        '
        'label21
        '
        Me.label21.Location = New System.Drawing.Point(344, 142)
        Me.label21.Name = "label21"
        Me.label21.Size = New System.Drawing.Size(16, 16)
        Me.label21.TabIndex = 36
        Me.label21.Text = "."
        '
        'label20
        '
        Me.label20.Location = New System.Drawing.Point(280, 142)
        Me.label20.Name = "label20"
        Me.label20.Size = New System.Drawing.Size(16, 16)
        Me.label20.TabIndex = 35
        Me.label20.Text = "."
        '
        'TB_IPAddress_0
        '
        Me.TB_IPAddress_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TB_IPAddress_0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TB_IPAddress_0.Location = New System.Drawing.Point(232, 134)
        Me.TB_IPAddress_0.MaxLength = 3
        Me.TB_IPAddress_0.Name = "TB_IPAddress_0"
        Me.TB_IPAddress_0.Size = New System.Drawing.Size(40, 20)
        Me.TB_IPAddress_0.TabIndex = 25
        '
        'label19
        '
        Me.label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.label19.Location = New System.Drawing.Point(22, 138)
        Me.label19.Name = "label19"
        Me.label19.Size = New System.Drawing.Size(202, 16)
        Me.label19.TabIndex = 34
        Me.label19.Text = "IP address of the MSX-E1516 module :"
        '
        'TB_IPAddress_1
        '
        Me.TB_IPAddress_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TB_IPAddress_1.Location = New System.Drawing.Point(296, 134)
        Me.TB_IPAddress_1.MaxLength = 3
        Me.TB_IPAddress_1.Name = "TB_IPAddress_1"
        Me.TB_IPAddress_1.Size = New System.Drawing.Size(40, 20)
        Me.TB_IPAddress_1.TabIndex = 26
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.label3)
        Me.groupBox1.Location = New System.Drawing.Point(8, 198)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(544, 48)
        Me.groupBox1.TabIndex = 38
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Watchdog information"
        '
        'label3
        '
        Me.label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.ForeColor = System.Drawing.Color.Black
        Me.label3.Location = New System.Drawing.Point(8, 16)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(528, 26)
        Me.label3.TabIndex = 0
        Me.label3.Visible = False
        '
        'timer1
        '
        Me.timer1.Interval = 250
        '
        'TB_IPAddress_3
        '
        Me.TB_IPAddress_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TB_IPAddress_3.Location = New System.Drawing.Point(424, 134)
        Me.TB_IPAddress_3.MaxLength = 3
        Me.TB_IPAddress_3.Name = "TB_IPAddress_3"
        Me.TB_IPAddress_3.Size = New System.Drawing.Size(40, 20)
        Me.TB_IPAddress_3.TabIndex = 28
        '
        'TB_IPAddress_2
        '
        Me.TB_IPAddress_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TB_IPAddress_2.Location = New System.Drawing.Point(360, 134)
        Me.TB_IPAddress_2.MaxLength = 3
        Me.TB_IPAddress_2.Name = "TB_IPAddress_2"
        Me.TB_IPAddress_2.Size = New System.Drawing.Size(40, 20)
        Me.TB_IPAddress_2.TabIndex = 27
        '
        'groupBox3
        '
        Me.groupBox3.Controls.Add(Me.label2)
        Me.groupBox3.Location = New System.Drawing.Point(8, 72)
        Me.groupBox3.Name = "groupBox3"
        Me.groupBox3.Size = New System.Drawing.Size(544, 56)
        Me.groupBox3.TabIndex = 33
        Me.groupBox3.TabStop = False
        Me.groupBox3.Text = "Help"
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(8, 16)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(528, 32)
        Me.label2.TabIndex = 0
        Me.label2.Text = resources.GetString("label2.Text")
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.label1)
        Me.groupBox2.Location = New System.Drawing.Point(8, 6)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(544, 64)
        Me.groupBox2.TabIndex = 31
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "Description"
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(8, 16)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(528, 40)
        Me.label1.TabIndex = 0
        Me.label1.Text = "This sample initialise all digital io ports (2 channels) as output and test the w" & _
            "atchdog."
        '
        'button1
        '
        Me.button1.Location = New System.Drawing.Point(8, 166)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(296, 24)
        Me.button1.TabIndex = 29
        Me.button1.Text = "Initialise digital io ports as output and start the watchdog"
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(560, 253)
        Me.Controls.Add(Me.button2)
        Me.Controls.Add(Me.button18)
        Me.Controls.Add(Me.label22)
        Me.Controls.Add(Me.label21)
        Me.Controls.Add(Me.label20)
        Me.Controls.Add(Me.TB_IPAddress_0)
        Me.Controls.Add(Me.label19)
        Me.Controls.Add(Me.TB_IPAddress_1)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.TB_IPAddress_3)
        Me.Controls.Add(Me.TB_IPAddress_2)
        Me.Controls.Add(Me.groupBox3)
        Me.Controls.Add(Me.groupBox2)
        Me.Controls.Add(Me.button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VB .NET Digital I/O watchdog sample"
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox3.ResumeLayout(False)
        Me.groupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents button2 As System.Windows.Forms.Button
    Private WithEvents button18 As System.Windows.Forms.Button
    Private WithEvents label22 As System.Windows.Forms.Label
    Private WithEvents label21 As System.Windows.Forms.Label
    Private WithEvents label20 As System.Windows.Forms.Label
    Private WithEvents TB_IPAddress_0 As System.Windows.Forms.TextBox
    Private WithEvents label19 As System.Windows.Forms.Label
    Private WithEvents TB_IPAddress_1 As System.Windows.Forms.TextBox
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents TB_IPAddress_3 As System.Windows.Forms.TextBox
    Private WithEvents TB_IPAddress_2 As System.Windows.Forms.TextBox
    Private WithEvents groupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents button1 As System.Windows.Forms.Button

#End Region
End Class
