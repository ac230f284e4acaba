Namespace IOEvent
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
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
        Me.L_Channel1 = New System.Windows.Forms.Label()
        Me.L_Channel12 = New System.Windows.Forms.Label()
        Me.L_Channel4 = New System.Windows.Forms.Label()
        Me.L_Channel8 = New System.Windows.Forms.Label()
        Me.CB_ConfigChannel15 = New System.Windows.Forms.ComboBox()
        Me.L_Channel0 = New System.Windows.Forms.Label()
        Me.CB_ConfigChannel14 = New System.Windows.Forms.ComboBox()
        Me.CB_ConfigChannel7 = New System.Windows.Forms.ComboBox()
        Me.groupBox2 = New System.Windows.Forms.GroupBox()
        Me.L_Desciption = New System.Windows.Forms.Label()
        Me.CB_ConfigChannel11 = New System.Windows.Forms.ComboBox()
        Me.CB_ConfigChannel6 = New System.Windows.Forms.ComboBox()
        Me.CB_ConfigChannel13 = New System.Windows.Forms.ComboBox()
        Me.CB_ConfigChannel3 = New System.Windows.Forms.ComboBox()
        Me.CB_ConfigChannel10 = New System.Windows.Forms.ComboBox()
        Me.CB_ConfigChannel5 = New System.Windows.Forms.ComboBox()
        Me.CB_ConfigChannel12 = New System.Windows.Forms.ComboBox()
        Me.TB_EventHistoric = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.CB_ConfigChannel2 = New System.Windows.Forms.ComboBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.B_Connection = New System.Windows.Forms.Button()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.l_ModuleInfo = New System.Windows.Forms.Label()
        Me.label22 = New System.Windows.Forms.Label()
        Me.label21 = New System.Windows.Forms.Label()
        Me.label20 = New System.Windows.Forms.Label()
        Me.TB_IPAddress_3 = New System.Windows.Forms.TextBox()
        Me.TB_IPAddress_2 = New System.Windows.Forms.TextBox()
        Me.TB_IPAddress_1 = New System.Windows.Forms.TextBox()
        Me.TB_IPAddress_0 = New System.Windows.Forms.TextBox()
        Me.label19 = New System.Windows.Forms.Label()
        Me.groupBox4 = New System.Windows.Forms.GroupBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.label17 = New System.Windows.Forms.Label()
        Me.label13 = New System.Windows.Forms.Label()
        Me.L_EventCounter = New System.Windows.Forms.Label()
        Me.L_TimeStamp = New System.Windows.Forms.Label()
        Me.label10 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.TB_ChannelState6 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelEvent6 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelState1 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelEvent1 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelState11 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelEvent11 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelState7 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelEvent7 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelState2 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelEvent2 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelState12 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelEvent12 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelState8 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelEvent8 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelState3 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelEvent3 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelState13 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelEvent13 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelState9 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelEvent9 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelState4 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelEvent4 = New System.Windows.Forms.TextBox()
        Me.TB_Low = New System.Windows.Forms.TextBox()
        Me.TB_Event = New System.Windows.Forms.TextBox()
        Me.TB_High = New System.Windows.Forms.TextBox()
        Me.TB_ChannelState15 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelState14 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelEvent15 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelState0 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelEvent14 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelState10 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelEvent0 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelState5 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelEvent10 = New System.Windows.Forms.TextBox()
        Me.TB_ChannelEvent5 = New System.Windows.Forms.TextBox()
        Me.TB_NotUsed = New System.Windows.Forms.TextBox()
        Me.label16 = New System.Windows.Forms.Label()
        Me.label11 = New System.Windows.Forms.Label()
        Me.label15 = New System.Windows.Forms.Label()
        Me.label9 = New System.Windows.Forms.Label()
        Me.label14 = New System.Windows.Forms.Label()
        Me.label8 = New System.Windows.Forms.Label()
        Me.label12 = New System.Windows.Forms.Label()
        Me.label7 = New System.Windows.Forms.Label()
        Me.CB_ConfigChannel9 = New System.Windows.Forms.ComboBox()
        Me.CB_ConfigChannel4 = New System.Windows.Forms.ComboBox()
        Me.CB_ConfigChannel8 = New System.Windows.Forms.ComboBox()
        Me.CB_ConfigChannel1 = New System.Windows.Forms.ComboBox()
        Me.CB_ConfigChannel0 = New System.Windows.Forms.ComboBox()
        Me.L_Channel9 = New System.Windows.Forms.Label()
        Me.L_Help = New System.Windows.Forms.Label()
        Me.groupBox3 = New System.Windows.Forms.GroupBox()
        Me.L_Channel2 = New System.Windows.Forms.Label()
        Me.L_Channel13 = New System.Windows.Forms.Label()
        Me.L_Channel5 = New System.Windows.Forms.Label()
        Me.L_Channel10 = New System.Windows.Forms.Label()
        Me.L_Channel6 = New System.Windows.Forms.Label()
        Me.L_Channel14 = New System.Windows.Forms.Label()
        Me.GB_EventConfiguration = New System.Windows.Forms.GroupBox()
        Me.TB_FilterTime = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.B_StopEvent = New System.Windows.Forms.Button()
        Me.B_StartEvent = New System.Windows.Forms.Button()
        Me.RB_TimeStampUsed = New System.Windows.Forms.RadioButton()
        Me.RB_TimeStampNotUsed = New System.Windows.Forms.RadioButton()
        Me.L_Channel15 = New System.Windows.Forms.Label()
        Me.L_Channel7 = New System.Windows.Forms.Label()
        Me.L_Channel11 = New System.Windows.Forms.Label()
        Me.L_Channel3 = New System.Windows.Forms.Label()
        Me.DisplayTimer = New System.Windows.Forms.Timer(Me.components)
        Me.groupBox2.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        Me.groupBox4.SuspendLayout()
        Me.groupBox3.SuspendLayout()
        Me.GB_EventConfiguration.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_Channel1
        '
        Me.L_Channel1.AutoSize = True
        Me.L_Channel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Channel1.ForeColor = System.Drawing.Color.Blue
        Me.L_Channel1.Location = New System.Drawing.Point(173, 16)
        Me.L_Channel1.Name = "L_Channel1"
        Me.L_Channel1.Size = New System.Drawing.Size(64, 13)
        Me.L_Channel1.TabIndex = 1
        Me.L_Channel1.Text = "Channel 1"
        '
        'L_Channel12
        '
        Me.L_Channel12.AutoSize = True
        Me.L_Channel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Channel12.ForeColor = System.Drawing.Color.Blue
        Me.L_Channel12.Location = New System.Drawing.Point(8, 139)
        Me.L_Channel12.Name = "L_Channel12"
        Me.L_Channel12.Size = New System.Drawing.Size(71, 13)
        Me.L_Channel12.TabIndex = 1
        Me.L_Channel12.Text = "Channel 12"
        '
        'L_Channel4
        '
        Me.L_Channel4.AutoSize = True
        Me.L_Channel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Channel4.ForeColor = System.Drawing.Color.Blue
        Me.L_Channel4.Location = New System.Drawing.Point(8, 57)
        Me.L_Channel4.Name = "L_Channel4"
        Me.L_Channel4.Size = New System.Drawing.Size(64, 13)
        Me.L_Channel4.TabIndex = 1
        Me.L_Channel4.Text = "Channel 4"
        '
        'L_Channel8
        '
        Me.L_Channel8.AutoSize = True
        Me.L_Channel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Channel8.ForeColor = System.Drawing.Color.Blue
        Me.L_Channel8.Location = New System.Drawing.Point(8, 98)
        Me.L_Channel8.Name = "L_Channel8"
        Me.L_Channel8.Size = New System.Drawing.Size(64, 13)
        Me.L_Channel8.TabIndex = 1
        Me.L_Channel8.Text = "Channel 8"
        '
        'CB_ConfigChannel15
        '
        Me.CB_ConfigChannel15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ConfigChannel15.FormattingEnabled = True
        Me.CB_ConfigChannel15.Items.AddRange(New Object() {"Not used", "Event react on falling edge", "Event react on rising edge", "Event react on both edge"})
        Me.CB_ConfigChannel15.Location = New System.Drawing.Point(506, 156)
        Me.CB_ConfigChannel15.Name = "CB_ConfigChannel15"
        Me.CB_ConfigChannel15.Size = New System.Drawing.Size(159, 21)
        Me.CB_ConfigChannel15.TabIndex = 0
        Me.CB_ConfigChannel15.Tag = "15"
        '
        'L_Channel0
        '
        Me.L_Channel0.AutoSize = True
        Me.L_Channel0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Channel0.ForeColor = System.Drawing.Color.Blue
        Me.L_Channel0.Location = New System.Drawing.Point(8, 16)
        Me.L_Channel0.Name = "L_Channel0"
        Me.L_Channel0.Size = New System.Drawing.Size(64, 13)
        Me.L_Channel0.TabIndex = 1
        Me.L_Channel0.Text = "Channel 0"
        '
        'CB_ConfigChannel14
        '
        Me.CB_ConfigChannel14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ConfigChannel14.FormattingEnabled = True
        Me.CB_ConfigChannel14.Items.AddRange(New Object() {"Not used", "Event react on falling edge", "Event react on rising edge", "Event react on both edge"})
        Me.CB_ConfigChannel14.Location = New System.Drawing.Point(341, 156)
        Me.CB_ConfigChannel14.Name = "CB_ConfigChannel14"
        Me.CB_ConfigChannel14.Size = New System.Drawing.Size(159, 21)
        Me.CB_ConfigChannel14.TabIndex = 0
        Me.CB_ConfigChannel14.Tag = "14"
        '
        'CB_ConfigChannel7
        '
        Me.CB_ConfigChannel7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ConfigChannel7.FormattingEnabled = True
        Me.CB_ConfigChannel7.Items.AddRange(New Object() {"Not used", "Event react on falling edge", "Event react on rising edge", "Event react on both edge"})
        Me.CB_ConfigChannel7.Location = New System.Drawing.Point(506, 74)
        Me.CB_ConfigChannel7.Name = "CB_ConfigChannel7"
        Me.CB_ConfigChannel7.Size = New System.Drawing.Size(159, 21)
        Me.CB_ConfigChannel7.TabIndex = 0
        Me.CB_ConfigChannel7.Tag = "7"
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.L_Desciption)
        Me.groupBox2.ForeColor = System.Drawing.Color.Blue
        Me.groupBox2.Location = New System.Drawing.Point(12, 12)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(679, 44)
        Me.groupBox2.TabIndex = 23
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "Description"
        '
        'L_Desciption
        '
        Me.L_Desciption.ForeColor = System.Drawing.Color.Black
        Me.L_Desciption.Location = New System.Drawing.Point(8, 16)
        Me.L_Desciption.Name = "L_Desciption"
        Me.L_Desciption.Size = New System.Drawing.Size(657, 25)
        Me.L_Desciption.TabIndex = 0
        Me.L_Desciption.Text = "This sample initialise all digital io ports (2 channels) as input and test the ev" & _
            "ent logic."
        '
        'CB_ConfigChannel11
        '
        Me.CB_ConfigChannel11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ConfigChannel11.FormattingEnabled = True
        Me.CB_ConfigChannel11.Items.AddRange(New Object() {"Not used", "Event react on falling edge", "Event react on rising edge", "Event react on both edge"})
        Me.CB_ConfigChannel11.Location = New System.Drawing.Point(506, 115)
        Me.CB_ConfigChannel11.Name = "CB_ConfigChannel11"
        Me.CB_ConfigChannel11.Size = New System.Drawing.Size(159, 21)
        Me.CB_ConfigChannel11.TabIndex = 0
        Me.CB_ConfigChannel11.Tag = "11"
        '
        'CB_ConfigChannel6
        '
        Me.CB_ConfigChannel6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ConfigChannel6.FormattingEnabled = True
        Me.CB_ConfigChannel6.Items.AddRange(New Object() {"Not used", "Event react on falling edge", "Event react on rising edge", "Event react on both edge"})
        Me.CB_ConfigChannel6.Location = New System.Drawing.Point(341, 74)
        Me.CB_ConfigChannel6.Name = "CB_ConfigChannel6"
        Me.CB_ConfigChannel6.Size = New System.Drawing.Size(159, 21)
        Me.CB_ConfigChannel6.TabIndex = 0
        Me.CB_ConfigChannel6.Tag = "6"
        '
        'CB_ConfigChannel13
        '
        Me.CB_ConfigChannel13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ConfigChannel13.FormattingEnabled = True
        Me.CB_ConfigChannel13.Items.AddRange(New Object() {"Not used", "Event react on falling edge", "Event react on rising edge", "Event react on both edge"})
        Me.CB_ConfigChannel13.Location = New System.Drawing.Point(176, 156)
        Me.CB_ConfigChannel13.Name = "CB_ConfigChannel13"
        Me.CB_ConfigChannel13.Size = New System.Drawing.Size(159, 21)
        Me.CB_ConfigChannel13.TabIndex = 0
        Me.CB_ConfigChannel13.Tag = "13"
        '
        'CB_ConfigChannel3
        '
        Me.CB_ConfigChannel3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ConfigChannel3.FormattingEnabled = True
        Me.CB_ConfigChannel3.Items.AddRange(New Object() {"Not used", "Event react on falling edge", "Event react on rising edge", "Event react on both edge"})
        Me.CB_ConfigChannel3.Location = New System.Drawing.Point(506, 33)
        Me.CB_ConfigChannel3.Name = "CB_ConfigChannel3"
        Me.CB_ConfigChannel3.Size = New System.Drawing.Size(159, 21)
        Me.CB_ConfigChannel3.TabIndex = 0
        Me.CB_ConfigChannel3.Tag = "3"
        '
        'CB_ConfigChannel10
        '
        Me.CB_ConfigChannel10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ConfigChannel10.FormattingEnabled = True
        Me.CB_ConfigChannel10.Items.AddRange(New Object() {"Not used", "Event react on falling edge", "Event react on rising edge", "Event react on both edge"})
        Me.CB_ConfigChannel10.Location = New System.Drawing.Point(341, 115)
        Me.CB_ConfigChannel10.Name = "CB_ConfigChannel10"
        Me.CB_ConfigChannel10.Size = New System.Drawing.Size(159, 21)
        Me.CB_ConfigChannel10.TabIndex = 0
        Me.CB_ConfigChannel10.Tag = "10"
        '
        'CB_ConfigChannel5
        '
        Me.CB_ConfigChannel5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ConfigChannel5.FormattingEnabled = True
        Me.CB_ConfigChannel5.Items.AddRange(New Object() {"Not used", "Event react on falling edge", "Event react on rising edge", "Event react on both edge"})
        Me.CB_ConfigChannel5.Location = New System.Drawing.Point(176, 74)
        Me.CB_ConfigChannel5.Name = "CB_ConfigChannel5"
        Me.CB_ConfigChannel5.Size = New System.Drawing.Size(159, 21)
        Me.CB_ConfigChannel5.TabIndex = 0
        Me.CB_ConfigChannel5.Tag = "5"
        '
        'CB_ConfigChannel12
        '
        Me.CB_ConfigChannel12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ConfigChannel12.FormattingEnabled = True
        Me.CB_ConfigChannel12.Items.AddRange(New Object() {"Not used", "Event react on falling edge", "Event react on rising edge", "Event react on both edge"})
        Me.CB_ConfigChannel12.Location = New System.Drawing.Point(11, 156)
        Me.CB_ConfigChannel12.Name = "CB_ConfigChannel12"
        Me.CB_ConfigChannel12.Size = New System.Drawing.Size(159, 21)
        Me.CB_ConfigChannel12.TabIndex = 0
        Me.CB_ConfigChannel12.Tag = "12"
        '
        'TB_EventHistoric
        '
        Me.TB_EventHistoric.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_EventHistoric.Location = New System.Drawing.Point(11, 139)
        Me.TB_EventHistoric.Multiline = True
        Me.TB_EventHistoric.Name = "TB_EventHistoric"
        Me.TB_EventHistoric.ReadOnly = True
        Me.TB_EventHistoric.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TB_EventHistoric.Size = New System.Drawing.Size(649, 136)
        Me.TB_EventHistoric.TabIndex = 141
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(346, 16)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(98, 13)
        Me.label2.TabIndex = 4
        Me.label2.Text = "Number of events:"
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.ForeColor = System.Drawing.Color.Black
        Me.label6.Location = New System.Drawing.Point(53, 91)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(175, 13)
        Me.label6.TabIndex = 1
        Me.label6.Text = "Input have not generated the event"
        '
        'CB_ConfigChannel2
        '
        Me.CB_ConfigChannel2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ConfigChannel2.FormattingEnabled = True
        Me.CB_ConfigChannel2.Items.AddRange(New Object() {"Not used", "Event react on falling edge", "Event react on rising edge", "Event react on both edge"})
        Me.CB_ConfigChannel2.Location = New System.Drawing.Point(341, 33)
        Me.CB_ConfigChannel2.Name = "CB_ConfigChannel2"
        Me.CB_ConfigChannel2.Size = New System.Drawing.Size(159, 21)
        Me.CB_ConfigChannel2.TabIndex = 0
        Me.CB_ConfigChannel2.Tag = "2"
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.ForeColor = System.Drawing.Color.Black
        Me.label5.Location = New System.Drawing.Point(53, 71)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(157, 13)
        Me.label5.TabIndex = 1
        Me.label5.Text = "Input have generated the event"
        '
        'B_Connection
        '
        Me.B_Connection.ForeColor = System.Drawing.Color.Black
        Me.B_Connection.Location = New System.Drawing.Point(467, 13)
        Me.B_Connection.Name = "B_Connection"
        Me.B_Connection.Size = New System.Drawing.Size(194, 31)
        Me.B_Connection.TabIndex = 4
        Me.B_Connection.Text = "&Module connection"
        Me.B_Connection.UseVisualStyleBackColor = True
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.l_ModuleInfo)
        Me.groupBox1.Controls.Add(Me.B_Connection)
        Me.groupBox1.Controls.Add(Me.label22)
        Me.groupBox1.Controls.Add(Me.label21)
        Me.groupBox1.Controls.Add(Me.label20)
        Me.groupBox1.Controls.Add(Me.TB_IPAddress_3)
        Me.groupBox1.Controls.Add(Me.TB_IPAddress_2)
        Me.groupBox1.Controls.Add(Me.TB_IPAddress_1)
        Me.groupBox1.Controls.Add(Me.TB_IPAddress_0)
        Me.groupBox1.Controls.Add(Me.label19)
        Me.groupBox1.ForeColor = System.Drawing.Color.Blue
        Me.groupBox1.Location = New System.Drawing.Point(13, 124)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(678, 77)
        Me.groupBox1.TabIndex = 26
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Module selection"
        '
        'l_ModuleInfo
        '
        Me.l_ModuleInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_ModuleInfo.ForeColor = System.Drawing.Color.Green
        Me.l_ModuleInfo.Location = New System.Drawing.Point(10, 48)
        Me.l_ModuleInfo.Name = "l_ModuleInfo"
        Me.l_ModuleInfo.Size = New System.Drawing.Size(653, 21)
        Me.l_ModuleInfo.TabIndex = 21
        '
        'label22
        '
        Me.label22.ForeColor = System.Drawing.Color.Black
        Me.label22.Location = New System.Drawing.Point(396, 26)
        Me.label22.Name = "label22"
        Me.label22.Size = New System.Drawing.Size(16, 16)
        Me.label22.TabIndex = 20
        Me.label22.Text = "."
        '
        'label21
        '
        Me.label21.ForeColor = System.Drawing.Color.Black
        Me.label21.Location = New System.Drawing.Point(332, 26)
        Me.label21.Name = "label21"
        Me.label21.Size = New System.Drawing.Size(16, 16)
        Me.label21.TabIndex = 19
        Me.label21.Text = "."
        '
        'label20
        '
        Me.label20.ForeColor = System.Drawing.Color.Black
        Me.label20.Location = New System.Drawing.Point(268, 26)
        Me.label20.Name = "label20"
        Me.label20.Size = New System.Drawing.Size(16, 16)
        Me.label20.TabIndex = 18
        Me.label20.Text = "."
        '
        'TB_IPAddress_3
        '
        Me.TB_IPAddress_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TB_IPAddress_3.ForeColor = System.Drawing.Color.Black
        Me.TB_IPAddress_3.Location = New System.Drawing.Point(412, 18)
        Me.TB_IPAddress_3.MaxLength = 3
        Me.TB_IPAddress_3.Name = "TB_IPAddress_3"
        Me.TB_IPAddress_3.Size = New System.Drawing.Size(40, 20)
        Me.TB_IPAddress_3.TabIndex = 3
        '
        'TB_IPAddress_2
        '
        Me.TB_IPAddress_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TB_IPAddress_2.ForeColor = System.Drawing.Color.Black
        Me.TB_IPAddress_2.Location = New System.Drawing.Point(348, 18)
        Me.TB_IPAddress_2.MaxLength = 3
        Me.TB_IPAddress_2.Name = "TB_IPAddress_2"
        Me.TB_IPAddress_2.Size = New System.Drawing.Size(40, 20)
        Me.TB_IPAddress_2.TabIndex = 2
        '
        'TB_IPAddress_1
        '
        Me.TB_IPAddress_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TB_IPAddress_1.ForeColor = System.Drawing.Color.Black
        Me.TB_IPAddress_1.Location = New System.Drawing.Point(284, 18)
        Me.TB_IPAddress_1.MaxLength = 3
        Me.TB_IPAddress_1.Name = "TB_IPAddress_1"
        Me.TB_IPAddress_1.Size = New System.Drawing.Size(40, 20)
        Me.TB_IPAddress_1.TabIndex = 1
        '
        'TB_IPAddress_0
        '
        Me.TB_IPAddress_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TB_IPAddress_0.ForeColor = System.Drawing.Color.Black
        Me.TB_IPAddress_0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TB_IPAddress_0.Location = New System.Drawing.Point(220, 18)
        Me.TB_IPAddress_0.MaxLength = 3
        Me.TB_IPAddress_0.Name = "TB_IPAddress_0"
        Me.TB_IPAddress_0.Size = New System.Drawing.Size(40, 20)
        Me.TB_IPAddress_0.TabIndex = 0
        '
        'label19
        '
        Me.label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.label19.ForeColor = System.Drawing.Color.Black
        Me.label19.Location = New System.Drawing.Point(10, 22)
        Me.label19.Name = "label19"
        Me.label19.Size = New System.Drawing.Size(202, 16)
        Me.label19.TabIndex = 13
        Me.label19.Text = "IP address of the MSX-E1516 module :"
        '
        'groupBox4
        '
        Me.groupBox4.Controls.Add(Me.TB_EventHistoric)
        Me.groupBox4.Controls.Add(Me.label2)
        Me.groupBox4.Controls.Add(Me.label6)
        Me.groupBox4.Controls.Add(Me.label5)
        Me.groupBox4.Controls.Add(Me.label4)
        Me.groupBox4.Controls.Add(Me.label17)
        Me.groupBox4.Controls.Add(Me.label13)
        Me.groupBox4.Controls.Add(Me.L_EventCounter)
        Me.groupBox4.Controls.Add(Me.L_TimeStamp)
        Me.groupBox4.Controls.Add(Me.label10)
        Me.groupBox4.Controls.Add(Me.label3)
        Me.groupBox4.Controls.Add(Me.TB_ChannelState6)
        Me.groupBox4.Controls.Add(Me.TB_ChannelEvent6)
        Me.groupBox4.Controls.Add(Me.TB_ChannelState1)
        Me.groupBox4.Controls.Add(Me.TB_ChannelEvent1)
        Me.groupBox4.Controls.Add(Me.TB_ChannelState11)
        Me.groupBox4.Controls.Add(Me.TB_ChannelEvent11)
        Me.groupBox4.Controls.Add(Me.TB_ChannelState7)
        Me.groupBox4.Controls.Add(Me.TB_ChannelEvent7)
        Me.groupBox4.Controls.Add(Me.TB_ChannelState2)
        Me.groupBox4.Controls.Add(Me.TB_ChannelEvent2)
        Me.groupBox4.Controls.Add(Me.TB_ChannelState12)
        Me.groupBox4.Controls.Add(Me.TB_ChannelEvent12)
        Me.groupBox4.Controls.Add(Me.TB_ChannelState8)
        Me.groupBox4.Controls.Add(Me.TB_ChannelEvent8)
        Me.groupBox4.Controls.Add(Me.TB_ChannelState3)
        Me.groupBox4.Controls.Add(Me.TB_ChannelEvent3)
        Me.groupBox4.Controls.Add(Me.TB_ChannelState13)
        Me.groupBox4.Controls.Add(Me.TB_ChannelEvent13)
        Me.groupBox4.Controls.Add(Me.TB_ChannelState9)
        Me.groupBox4.Controls.Add(Me.TB_ChannelEvent9)
        Me.groupBox4.Controls.Add(Me.TB_ChannelState4)
        Me.groupBox4.Controls.Add(Me.TB_ChannelEvent4)
        Me.groupBox4.Controls.Add(Me.TB_Low)
        Me.groupBox4.Controls.Add(Me.TB_Event)
        Me.groupBox4.Controls.Add(Me.TB_High)
        Me.groupBox4.Controls.Add(Me.TB_ChannelState15)
        Me.groupBox4.Controls.Add(Me.TB_ChannelState14)
        Me.groupBox4.Controls.Add(Me.TB_ChannelEvent15)
        Me.groupBox4.Controls.Add(Me.TB_ChannelState0)
        Me.groupBox4.Controls.Add(Me.TB_ChannelEvent14)
        Me.groupBox4.Controls.Add(Me.TB_ChannelState10)
        Me.groupBox4.Controls.Add(Me.TB_ChannelEvent0)
        Me.groupBox4.Controls.Add(Me.TB_ChannelState5)
        Me.groupBox4.Controls.Add(Me.TB_ChannelEvent10)
        Me.groupBox4.Controls.Add(Me.TB_ChannelEvent5)
        Me.groupBox4.Controls.Add(Me.TB_NotUsed)
        Me.groupBox4.Controls.Add(Me.label16)
        Me.groupBox4.Controls.Add(Me.label11)
        Me.groupBox4.Controls.Add(Me.label15)
        Me.groupBox4.Controls.Add(Me.label9)
        Me.groupBox4.Controls.Add(Me.label14)
        Me.groupBox4.Controls.Add(Me.label8)
        Me.groupBox4.Controls.Add(Me.label12)
        Me.groupBox4.Controls.Add(Me.label7)
        Me.groupBox4.ForeColor = System.Drawing.Color.Blue
        Me.groupBox4.Location = New System.Drawing.Point(13, 483)
        Me.groupBox4.Name = "groupBox4"
        Me.groupBox4.Size = New System.Drawing.Size(679, 290)
        Me.groupBox4.TabIndex = 24
        Me.groupBox4.TabStop = False
        Me.groupBox4.Text = "Digital input event status"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.ForeColor = System.Drawing.Color.Black
        Me.label4.Location = New System.Drawing.Point(53, 54)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(64, 13)
        Me.label4.TabIndex = 1
        Me.label4.Text = "Input is high"
        '
        'label17
        '
        Me.label17.AutoSize = True
        Me.label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label17.ForeColor = System.Drawing.Color.Blue
        Me.label17.Location = New System.Drawing.Point(6, 123)
        Me.label17.Name = "label17"
        Me.label17.Size = New System.Drawing.Size(74, 13)
        Me.label17.TabIndex = 1
        Me.label17.Text = "Event historic:"
        '
        'label13
        '
        Me.label13.AutoSize = True
        Me.label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label13.ForeColor = System.Drawing.Color.Blue
        Me.label13.Location = New System.Drawing.Point(345, 84)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(155, 13)
        Me.label13.TabIndex = 1
        Me.label13.Text = "Last latched digital inputs state:"
        '
        'L_EventCounter
        '
        Me.L_EventCounter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_EventCounter.ForeColor = System.Drawing.Color.Green
        Me.L_EventCounter.Location = New System.Drawing.Point(450, 16)
        Me.L_EventCounter.Name = "L_EventCounter"
        Me.L_EventCounter.Size = New System.Drawing.Size(208, 13)
        Me.L_EventCounter.TabIndex = 1
        '
        'L_TimeStamp
        '
        Me.L_TimeStamp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_TimeStamp.ForeColor = System.Drawing.Color.Green
        Me.L_TimeStamp.Location = New System.Drawing.Point(450, 35)
        Me.L_TimeStamp.Name = "L_TimeStamp"
        Me.L_TimeStamp.Size = New System.Drawing.Size(208, 13)
        Me.L_TimeStamp.TabIndex = 1
        '
        'label10
        '
        Me.label10.AutoSize = True
        Me.label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label10.ForeColor = System.Drawing.Color.Blue
        Me.label10.Location = New System.Drawing.Point(345, 35)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(95, 13)
        Me.label10.TabIndex = 1
        Me.label10.Text = "Last event source:"
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.ForeColor = System.Drawing.Color.Black
        Me.label3.Location = New System.Drawing.Point(53, 37)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(60, 13)
        Me.label3.TabIndex = 1
        Me.label3.Text = "Input is low"
        '
        'TB_ChannelState6
        '
        Me.TB_ChannelState6.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelState6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelState6.Enabled = False
        Me.TB_ChannelState6.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelState6.Location = New System.Drawing.Point(514, 117)
        Me.TB_ChannelState6.Name = "TB_ChannelState6"
        Me.TB_ChannelState6.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelState6.TabIndex = 0
        '
        'TB_ChannelEvent6
        '
        Me.TB_ChannelEvent6.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelEvent6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelEvent6.Enabled = False
        Me.TB_ChannelEvent6.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelEvent6.Location = New System.Drawing.Point(514, 67)
        Me.TB_ChannelEvent6.Name = "TB_ChannelEvent6"
        Me.TB_ChannelEvent6.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelEvent6.TabIndex = 0
        '
        'TB_ChannelState1
        '
        Me.TB_ChannelState1.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelState1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelState1.Enabled = False
        Me.TB_ChannelState1.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelState1.Location = New System.Drawing.Point(599, 117)
        Me.TB_ChannelState1.Name = "TB_ChannelState1"
        Me.TB_ChannelState1.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelState1.TabIndex = 0
        '
        'TB_ChannelEvent1
        '
        Me.TB_ChannelEvent1.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelEvent1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelEvent1.Enabled = False
        Me.TB_ChannelEvent1.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelEvent1.Location = New System.Drawing.Point(599, 67)
        Me.TB_ChannelEvent1.Name = "TB_ChannelEvent1"
        Me.TB_ChannelEvent1.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelEvent1.TabIndex = 0
        '
        'TB_ChannelState11
        '
        Me.TB_ChannelState11.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelState11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelState11.Enabled = False
        Me.TB_ChannelState11.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelState11.Location = New System.Drawing.Point(416, 117)
        Me.TB_ChannelState11.Name = "TB_ChannelState11"
        Me.TB_ChannelState11.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelState11.TabIndex = 0
        '
        'TB_ChannelEvent11
        '
        Me.TB_ChannelEvent11.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelEvent11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelEvent11.Enabled = False
        Me.TB_ChannelEvent11.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelEvent11.Location = New System.Drawing.Point(416, 67)
        Me.TB_ChannelEvent11.Name = "TB_ChannelEvent11"
        Me.TB_ChannelEvent11.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelEvent11.TabIndex = 0
        '
        'TB_ChannelState7
        '
        Me.TB_ChannelState7.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelState7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelState7.Enabled = False
        Me.TB_ChannelState7.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelState7.Location = New System.Drawing.Point(497, 117)
        Me.TB_ChannelState7.Name = "TB_ChannelState7"
        Me.TB_ChannelState7.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelState7.TabIndex = 0
        '
        'TB_ChannelEvent7
        '
        Me.TB_ChannelEvent7.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelEvent7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelEvent7.Enabled = False
        Me.TB_ChannelEvent7.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelEvent7.Location = New System.Drawing.Point(497, 67)
        Me.TB_ChannelEvent7.Name = "TB_ChannelEvent7"
        Me.TB_ChannelEvent7.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelEvent7.TabIndex = 0
        '
        'TB_ChannelState2
        '
        Me.TB_ChannelState2.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelState2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelState2.Enabled = False
        Me.TB_ChannelState2.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelState2.Location = New System.Drawing.Point(582, 117)
        Me.TB_ChannelState2.Name = "TB_ChannelState2"
        Me.TB_ChannelState2.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelState2.TabIndex = 0
        '
        'TB_ChannelEvent2
        '
        Me.TB_ChannelEvent2.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelEvent2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelEvent2.Enabled = False
        Me.TB_ChannelEvent2.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelEvent2.Location = New System.Drawing.Point(582, 67)
        Me.TB_ChannelEvent2.Name = "TB_ChannelEvent2"
        Me.TB_ChannelEvent2.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelEvent2.TabIndex = 0
        '
        'TB_ChannelState12
        '
        Me.TB_ChannelState12.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelState12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelState12.Enabled = False
        Me.TB_ChannelState12.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelState12.Location = New System.Drawing.Point(399, 117)
        Me.TB_ChannelState12.Name = "TB_ChannelState12"
        Me.TB_ChannelState12.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelState12.TabIndex = 0
        '
        'TB_ChannelEvent12
        '
        Me.TB_ChannelEvent12.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelEvent12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelEvent12.Enabled = False
        Me.TB_ChannelEvent12.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelEvent12.Location = New System.Drawing.Point(399, 67)
        Me.TB_ChannelEvent12.Name = "TB_ChannelEvent12"
        Me.TB_ChannelEvent12.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelEvent12.TabIndex = 0
        '
        'TB_ChannelState8
        '
        Me.TB_ChannelState8.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelState8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelState8.Enabled = False
        Me.TB_ChannelState8.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelState8.Location = New System.Drawing.Point(467, 117)
        Me.TB_ChannelState8.Name = "TB_ChannelState8"
        Me.TB_ChannelState8.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelState8.TabIndex = 0
        '
        'TB_ChannelEvent8
        '
        Me.TB_ChannelEvent8.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelEvent8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelEvent8.Enabled = False
        Me.TB_ChannelEvent8.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelEvent8.Location = New System.Drawing.Point(467, 67)
        Me.TB_ChannelEvent8.Name = "TB_ChannelEvent8"
        Me.TB_ChannelEvent8.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelEvent8.TabIndex = 0
        '
        'TB_ChannelState3
        '
        Me.TB_ChannelState3.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelState3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelState3.Enabled = False
        Me.TB_ChannelState3.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelState3.Location = New System.Drawing.Point(565, 117)
        Me.TB_ChannelState3.Name = "TB_ChannelState3"
        Me.TB_ChannelState3.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelState3.TabIndex = 0
        '
        'TB_ChannelEvent3
        '
        Me.TB_ChannelEvent3.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelEvent3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelEvent3.Enabled = False
        Me.TB_ChannelEvent3.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelEvent3.Location = New System.Drawing.Point(565, 67)
        Me.TB_ChannelEvent3.Name = "TB_ChannelEvent3"
        Me.TB_ChannelEvent3.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelEvent3.TabIndex = 0
        '
        'TB_ChannelState13
        '
        Me.TB_ChannelState13.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelState13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelState13.Enabled = False
        Me.TB_ChannelState13.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelState13.Location = New System.Drawing.Point(382, 117)
        Me.TB_ChannelState13.Name = "TB_ChannelState13"
        Me.TB_ChannelState13.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelState13.TabIndex = 0
        '
        'TB_ChannelEvent13
        '
        Me.TB_ChannelEvent13.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelEvent13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelEvent13.Enabled = False
        Me.TB_ChannelEvent13.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelEvent13.Location = New System.Drawing.Point(382, 67)
        Me.TB_ChannelEvent13.Name = "TB_ChannelEvent13"
        Me.TB_ChannelEvent13.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelEvent13.TabIndex = 0
        '
        'TB_ChannelState9
        '
        Me.TB_ChannelState9.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelState9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelState9.Enabled = False
        Me.TB_ChannelState9.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelState9.Location = New System.Drawing.Point(450, 117)
        Me.TB_ChannelState9.Name = "TB_ChannelState9"
        Me.TB_ChannelState9.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelState9.TabIndex = 0
        '
        'TB_ChannelEvent9
        '
        Me.TB_ChannelEvent9.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelEvent9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelEvent9.Enabled = False
        Me.TB_ChannelEvent9.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelEvent9.Location = New System.Drawing.Point(450, 67)
        Me.TB_ChannelEvent9.Name = "TB_ChannelEvent9"
        Me.TB_ChannelEvent9.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelEvent9.TabIndex = 0
        '
        'TB_ChannelState4
        '
        Me.TB_ChannelState4.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelState4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelState4.Enabled = False
        Me.TB_ChannelState4.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelState4.Location = New System.Drawing.Point(548, 117)
        Me.TB_ChannelState4.Name = "TB_ChannelState4"
        Me.TB_ChannelState4.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelState4.TabIndex = 0
        '
        'TB_ChannelEvent4
        '
        Me.TB_ChannelEvent4.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelEvent4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelEvent4.Enabled = False
        Me.TB_ChannelEvent4.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelEvent4.Location = New System.Drawing.Point(548, 67)
        Me.TB_ChannelEvent4.Name = "TB_ChannelEvent4"
        Me.TB_ChannelEvent4.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelEvent4.TabIndex = 0
        '
        'TB_Low
        '
        Me.TB_Low.BackColor = System.Drawing.Color.Lime
        Me.TB_Low.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_Low.Enabled = False
        Me.TB_Low.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_Low.Location = New System.Drawing.Point(36, 39)
        Me.TB_Low.Name = "TB_Low"
        Me.TB_Low.Size = New System.Drawing.Size(11, 11)
        Me.TB_Low.TabIndex = 0
        '
        'TB_Event
        '
        Me.TB_Event.BackColor = System.Drawing.Color.Blue
        Me.TB_Event.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_Event.Enabled = False
        Me.TB_Event.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_Event.Location = New System.Drawing.Point(36, 73)
        Me.TB_Event.Name = "TB_Event"
        Me.TB_Event.Size = New System.Drawing.Size(11, 11)
        Me.TB_Event.TabIndex = 0
        '
        'TB_High
        '
        Me.TB_High.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TB_High.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_High.Enabled = False
        Me.TB_High.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_High.Location = New System.Drawing.Point(36, 56)
        Me.TB_High.Name = "TB_High"
        Me.TB_High.Size = New System.Drawing.Size(11, 11)
        Me.TB_High.TabIndex = 0
        '
        'TB_ChannelState15
        '
        Me.TB_ChannelState15.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelState15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelState15.Enabled = False
        Me.TB_ChannelState15.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelState15.Location = New System.Drawing.Point(348, 117)
        Me.TB_ChannelState15.Name = "TB_ChannelState15"
        Me.TB_ChannelState15.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelState15.TabIndex = 0
        '
        'TB_ChannelState14
        '
        Me.TB_ChannelState14.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelState14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelState14.Enabled = False
        Me.TB_ChannelState14.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelState14.Location = New System.Drawing.Point(365, 117)
        Me.TB_ChannelState14.Name = "TB_ChannelState14"
        Me.TB_ChannelState14.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelState14.TabIndex = 0
        '
        'TB_ChannelEvent15
        '
        Me.TB_ChannelEvent15.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelEvent15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelEvent15.Enabled = False
        Me.TB_ChannelEvent15.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelEvent15.Location = New System.Drawing.Point(348, 67)
        Me.TB_ChannelEvent15.Name = "TB_ChannelEvent15"
        Me.TB_ChannelEvent15.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelEvent15.TabIndex = 0
        '
        'TB_ChannelState0
        '
        Me.TB_ChannelState0.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelState0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelState0.Enabled = False
        Me.TB_ChannelState0.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelState0.Location = New System.Drawing.Point(616, 117)
        Me.TB_ChannelState0.Name = "TB_ChannelState0"
        Me.TB_ChannelState0.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelState0.TabIndex = 0
        '
        'TB_ChannelEvent14
        '
        Me.TB_ChannelEvent14.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelEvent14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelEvent14.Enabled = False
        Me.TB_ChannelEvent14.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelEvent14.Location = New System.Drawing.Point(365, 67)
        Me.TB_ChannelEvent14.Name = "TB_ChannelEvent14"
        Me.TB_ChannelEvent14.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelEvent14.TabIndex = 0
        '
        'TB_ChannelState10
        '
        Me.TB_ChannelState10.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelState10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelState10.Enabled = False
        Me.TB_ChannelState10.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelState10.Location = New System.Drawing.Point(433, 117)
        Me.TB_ChannelState10.Name = "TB_ChannelState10"
        Me.TB_ChannelState10.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelState10.TabIndex = 0
        '
        'TB_ChannelEvent0
        '
        Me.TB_ChannelEvent0.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelEvent0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelEvent0.Enabled = False
        Me.TB_ChannelEvent0.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelEvent0.Location = New System.Drawing.Point(616, 67)
        Me.TB_ChannelEvent0.Name = "TB_ChannelEvent0"
        Me.TB_ChannelEvent0.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelEvent0.TabIndex = 0
        '
        'TB_ChannelState5
        '
        Me.TB_ChannelState5.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelState5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelState5.Enabled = False
        Me.TB_ChannelState5.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelState5.Location = New System.Drawing.Point(531, 117)
        Me.TB_ChannelState5.Name = "TB_ChannelState5"
        Me.TB_ChannelState5.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelState5.TabIndex = 0
        '
        'TB_ChannelEvent10
        '
        Me.TB_ChannelEvent10.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelEvent10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelEvent10.Enabled = False
        Me.TB_ChannelEvent10.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelEvent10.Location = New System.Drawing.Point(433, 67)
        Me.TB_ChannelEvent10.Name = "TB_ChannelEvent10"
        Me.TB_ChannelEvent10.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelEvent10.TabIndex = 0
        '
        'TB_ChannelEvent5
        '
        Me.TB_ChannelEvent5.BackColor = System.Drawing.Color.Gray
        Me.TB_ChannelEvent5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_ChannelEvent5.Enabled = False
        Me.TB_ChannelEvent5.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChannelEvent5.Location = New System.Drawing.Point(531, 67)
        Me.TB_ChannelEvent5.Name = "TB_ChannelEvent5"
        Me.TB_ChannelEvent5.Size = New System.Drawing.Size(11, 11)
        Me.TB_ChannelEvent5.TabIndex = 0
        '
        'TB_NotUsed
        '
        Me.TB_NotUsed.BackColor = System.Drawing.Color.Gray
        Me.TB_NotUsed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_NotUsed.Enabled = False
        Me.TB_NotUsed.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_NotUsed.Location = New System.Drawing.Point(35, 91)
        Me.TB_NotUsed.Name = "TB_NotUsed"
        Me.TB_NotUsed.Size = New System.Drawing.Size(11, 11)
        Me.TB_NotUsed.TabIndex = 0
        '
        'label16
        '
        Me.label16.AutoSize = True
        Me.label16.ForeColor = System.Drawing.Color.Black
        Me.label16.Location = New System.Drawing.Point(495, 101)
        Me.label16.Name = "label16"
        Me.label16.Size = New System.Drawing.Size(13, 13)
        Me.label16.TabIndex = 1
        Me.label16.Text = "7"
        '
        'label11
        '
        Me.label11.AutoSize = True
        Me.label11.ForeColor = System.Drawing.Color.Black
        Me.label11.Location = New System.Drawing.Point(495, 51)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(13, 13)
        Me.label11.TabIndex = 1
        Me.label11.Text = "7"
        '
        'label15
        '
        Me.label15.AutoSize = True
        Me.label15.ForeColor = System.Drawing.Color.Black
        Me.label15.Location = New System.Drawing.Point(465, 101)
        Me.label15.Name = "label15"
        Me.label15.Size = New System.Drawing.Size(13, 13)
        Me.label15.TabIndex = 1
        Me.label15.Text = "8"
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.ForeColor = System.Drawing.Color.Black
        Me.label9.Location = New System.Drawing.Point(465, 51)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(13, 13)
        Me.label9.TabIndex = 1
        Me.label9.Text = "8"
        '
        'label14
        '
        Me.label14.AutoSize = True
        Me.label14.ForeColor = System.Drawing.Color.Black
        Me.label14.Location = New System.Drawing.Point(614, 101)
        Me.label14.Name = "label14"
        Me.label14.Size = New System.Drawing.Size(13, 13)
        Me.label14.TabIndex = 1
        Me.label14.Text = "0"
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.ForeColor = System.Drawing.Color.Black
        Me.label8.Location = New System.Drawing.Point(614, 51)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(13, 13)
        Me.label8.TabIndex = 1
        Me.label8.Text = "0"
        '
        'label12
        '
        Me.label12.AutoSize = True
        Me.label12.ForeColor = System.Drawing.Color.Black
        Me.label12.Location = New System.Drawing.Point(345, 101)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(19, 13)
        Me.label12.TabIndex = 1
        Me.label12.Text = "15"
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.ForeColor = System.Drawing.Color.Black
        Me.label7.Location = New System.Drawing.Point(345, 51)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(19, 13)
        Me.label7.TabIndex = 1
        Me.label7.Text = "15"
        '
        'CB_ConfigChannel9
        '
        Me.CB_ConfigChannel9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ConfigChannel9.FormattingEnabled = True
        Me.CB_ConfigChannel9.Items.AddRange(New Object() {"Not used", "Event react on falling edge", "Event react on rising edge", "Event react on both edge"})
        Me.CB_ConfigChannel9.Location = New System.Drawing.Point(176, 115)
        Me.CB_ConfigChannel9.Name = "CB_ConfigChannel9"
        Me.CB_ConfigChannel9.Size = New System.Drawing.Size(159, 21)
        Me.CB_ConfigChannel9.TabIndex = 0
        Me.CB_ConfigChannel9.Tag = "9"
        '
        'CB_ConfigChannel4
        '
        Me.CB_ConfigChannel4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ConfigChannel4.FormattingEnabled = True
        Me.CB_ConfigChannel4.Items.AddRange(New Object() {"Not used", "Event react on falling edge", "Event react on rising edge", "Event react on both edge"})
        Me.CB_ConfigChannel4.Location = New System.Drawing.Point(11, 74)
        Me.CB_ConfigChannel4.Name = "CB_ConfigChannel4"
        Me.CB_ConfigChannel4.Size = New System.Drawing.Size(159, 21)
        Me.CB_ConfigChannel4.TabIndex = 0
        Me.CB_ConfigChannel4.Tag = "4"
        '
        'CB_ConfigChannel8
        '
        Me.CB_ConfigChannel8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ConfigChannel8.FormattingEnabled = True
        Me.CB_ConfigChannel8.Items.AddRange(New Object() {"Not used", "Event react on falling edge", "Event react on rising edge", "Event react on both edge"})
        Me.CB_ConfigChannel8.Location = New System.Drawing.Point(11, 115)
        Me.CB_ConfigChannel8.Name = "CB_ConfigChannel8"
        Me.CB_ConfigChannel8.Size = New System.Drawing.Size(159, 21)
        Me.CB_ConfigChannel8.TabIndex = 0
        Me.CB_ConfigChannel8.Tag = "8"
        '
        'CB_ConfigChannel1
        '
        Me.CB_ConfigChannel1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ConfigChannel1.FormattingEnabled = True
        Me.CB_ConfigChannel1.Items.AddRange(New Object() {"Not used", "Event react on falling edge", "Event react on rising edge", "Event react on both edge"})
        Me.CB_ConfigChannel1.Location = New System.Drawing.Point(176, 33)
        Me.CB_ConfigChannel1.Name = "CB_ConfigChannel1"
        Me.CB_ConfigChannel1.Size = New System.Drawing.Size(159, 21)
        Me.CB_ConfigChannel1.TabIndex = 0
        Me.CB_ConfigChannel1.Tag = "1"
        '
        'CB_ConfigChannel0
        '
        Me.CB_ConfigChannel0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ConfigChannel0.FormattingEnabled = True
        Me.CB_ConfigChannel0.Items.AddRange(New Object() {"Not used", "Event react on falling edge", "Event react on rising edge", "Event react on both edge"})
        Me.CB_ConfigChannel0.Location = New System.Drawing.Point(11, 33)
        Me.CB_ConfigChannel0.Name = "CB_ConfigChannel0"
        Me.CB_ConfigChannel0.Size = New System.Drawing.Size(159, 21)
        Me.CB_ConfigChannel0.TabIndex = 0
        Me.CB_ConfigChannel0.Tag = "0"
        '
        'L_Channel9
        '
        Me.L_Channel9.AutoSize = True
        Me.L_Channel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Channel9.ForeColor = System.Drawing.Color.Blue
        Me.L_Channel9.Location = New System.Drawing.Point(173, 98)
        Me.L_Channel9.Name = "L_Channel9"
        Me.L_Channel9.Size = New System.Drawing.Size(64, 13)
        Me.L_Channel9.TabIndex = 1
        Me.L_Channel9.Text = "Channel 9"
        '
        'L_Help
        '
        Me.L_Help.ForeColor = System.Drawing.Color.Black
        Me.L_Help.Location = New System.Drawing.Point(8, 16)
        Me.L_Help.Name = "L_Help"
        Me.L_Help.Size = New System.Drawing.Size(657, 32)
        Me.L_Help.TabIndex = 0
        Me.L_Help.Text = "You must first enter the IP address of the MSX-E1516 module, than click on button" & _
            " ""Module connection"". After this set the event mask and click ""Initialise the I/O p" & _
            "orts and start the event logic"""
        '
        'groupBox3
        '
        Me.groupBox3.Controls.Add(Me.L_Help)
        Me.groupBox3.ForeColor = System.Drawing.Color.Blue
        Me.groupBox3.Location = New System.Drawing.Point(12, 62)
        Me.groupBox3.Name = "groupBox3"
        Me.groupBox3.Size = New System.Drawing.Size(679, 56)
        Me.groupBox3.TabIndex = 25
        Me.groupBox3.TabStop = False
        Me.groupBox3.Text = "Help"
        '
        'L_Channel2
        '
        Me.L_Channel2.AutoSize = True
        Me.L_Channel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Channel2.ForeColor = System.Drawing.Color.Blue
        Me.L_Channel2.Location = New System.Drawing.Point(338, 16)
        Me.L_Channel2.Name = "L_Channel2"
        Me.L_Channel2.Size = New System.Drawing.Size(64, 13)
        Me.L_Channel2.TabIndex = 1
        Me.L_Channel2.Text = "Channel 2"
        '
        'L_Channel13
        '
        Me.L_Channel13.AutoSize = True
        Me.L_Channel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Channel13.ForeColor = System.Drawing.Color.Blue
        Me.L_Channel13.Location = New System.Drawing.Point(173, 139)
        Me.L_Channel13.Name = "L_Channel13"
        Me.L_Channel13.Size = New System.Drawing.Size(71, 13)
        Me.L_Channel13.TabIndex = 1
        Me.L_Channel13.Text = "Channel 13"
        '
        'L_Channel5
        '
        Me.L_Channel5.AutoSize = True
        Me.L_Channel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Channel5.ForeColor = System.Drawing.Color.Blue
        Me.L_Channel5.Location = New System.Drawing.Point(173, 57)
        Me.L_Channel5.Name = "L_Channel5"
        Me.L_Channel5.Size = New System.Drawing.Size(64, 13)
        Me.L_Channel5.TabIndex = 1
        Me.L_Channel5.Text = "Channel 5"
        '
        'L_Channel10
        '
        Me.L_Channel10.AutoSize = True
        Me.L_Channel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Channel10.ForeColor = System.Drawing.Color.Blue
        Me.L_Channel10.Location = New System.Drawing.Point(338, 98)
        Me.L_Channel10.Name = "L_Channel10"
        Me.L_Channel10.Size = New System.Drawing.Size(71, 13)
        Me.L_Channel10.TabIndex = 1
        Me.L_Channel10.Text = "Channel 10"
        '
        'L_Channel6
        '
        Me.L_Channel6.AutoSize = True
        Me.L_Channel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Channel6.ForeColor = System.Drawing.Color.Blue
        Me.L_Channel6.Location = New System.Drawing.Point(338, 57)
        Me.L_Channel6.Name = "L_Channel6"
        Me.L_Channel6.Size = New System.Drawing.Size(64, 13)
        Me.L_Channel6.TabIndex = 1
        Me.L_Channel6.Text = "Channel 6"
        '
        'L_Channel14
        '
        Me.L_Channel14.AutoSize = True
        Me.L_Channel14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Channel14.ForeColor = System.Drawing.Color.Blue
        Me.L_Channel14.Location = New System.Drawing.Point(338, 139)
        Me.L_Channel14.Name = "L_Channel14"
        Me.L_Channel14.Size = New System.Drawing.Size(71, 13)
        Me.L_Channel14.TabIndex = 1
        Me.L_Channel14.Text = "Channel 14"
        '
        'GB_EventConfiguration
        '
        Me.GB_EventConfiguration.Controls.Add(Me.TB_FilterTime)
        Me.GB_EventConfiguration.Controls.Add(Me.label1)
        Me.GB_EventConfiguration.Controls.Add(Me.B_StopEvent)
        Me.GB_EventConfiguration.Controls.Add(Me.B_StartEvent)
        Me.GB_EventConfiguration.Controls.Add(Me.RB_TimeStampUsed)
        Me.GB_EventConfiguration.Controls.Add(Me.RB_TimeStampNotUsed)
        Me.GB_EventConfiguration.Controls.Add(Me.L_Channel15)
        Me.GB_EventConfiguration.Controls.Add(Me.L_Channel7)
        Me.GB_EventConfiguration.Controls.Add(Me.L_Channel11)
        Me.GB_EventConfiguration.Controls.Add(Me.L_Channel3)
        Me.GB_EventConfiguration.Controls.Add(Me.L_Channel14)
        Me.GB_EventConfiguration.Controls.Add(Me.L_Channel6)
        Me.GB_EventConfiguration.Controls.Add(Me.L_Channel10)
        Me.GB_EventConfiguration.Controls.Add(Me.L_Channel2)
        Me.GB_EventConfiguration.Controls.Add(Me.L_Channel13)
        Me.GB_EventConfiguration.Controls.Add(Me.L_Channel5)
        Me.GB_EventConfiguration.Controls.Add(Me.L_Channel9)
        Me.GB_EventConfiguration.Controls.Add(Me.L_Channel1)
        Me.GB_EventConfiguration.Controls.Add(Me.L_Channel12)
        Me.GB_EventConfiguration.Controls.Add(Me.L_Channel4)
        Me.GB_EventConfiguration.Controls.Add(Me.L_Channel8)
        Me.GB_EventConfiguration.Controls.Add(Me.CB_ConfigChannel15)
        Me.GB_EventConfiguration.Controls.Add(Me.L_Channel0)
        Me.GB_EventConfiguration.Controls.Add(Me.CB_ConfigChannel14)
        Me.GB_EventConfiguration.Controls.Add(Me.CB_ConfigChannel7)
        Me.GB_EventConfiguration.Controls.Add(Me.CB_ConfigChannel11)
        Me.GB_EventConfiguration.Controls.Add(Me.CB_ConfigChannel6)
        Me.GB_EventConfiguration.Controls.Add(Me.CB_ConfigChannel13)
        Me.GB_EventConfiguration.Controls.Add(Me.CB_ConfigChannel3)
        Me.GB_EventConfiguration.Controls.Add(Me.CB_ConfigChannel10)
        Me.GB_EventConfiguration.Controls.Add(Me.CB_ConfigChannel5)
        Me.GB_EventConfiguration.Controls.Add(Me.CB_ConfigChannel12)
        Me.GB_EventConfiguration.Controls.Add(Me.CB_ConfigChannel2)
        Me.GB_EventConfiguration.Controls.Add(Me.CB_ConfigChannel9)
        Me.GB_EventConfiguration.Controls.Add(Me.CB_ConfigChannel4)
        Me.GB_EventConfiguration.Controls.Add(Me.CB_ConfigChannel8)
        Me.GB_EventConfiguration.Controls.Add(Me.CB_ConfigChannel1)
        Me.GB_EventConfiguration.Controls.Add(Me.CB_ConfigChannel0)
        Me.GB_EventConfiguration.Enabled = False
        Me.GB_EventConfiguration.ForeColor = System.Drawing.Color.Blue
        Me.GB_EventConfiguration.Location = New System.Drawing.Point(12, 203)
        Me.GB_EventConfiguration.Name = "GB_EventConfiguration"
        Me.GB_EventConfiguration.Size = New System.Drawing.Size(679, 274)
        Me.GB_EventConfiguration.TabIndex = 22
        Me.GB_EventConfiguration.TabStop = False
        Me.GB_EventConfiguration.Text = "Digital input event configuration"
        '
        'TB_FilterTime
        '
        Me.TB_FilterTime.Location = New System.Drawing.Point(336, 234)
        Me.TB_FilterTime.Name = "TB_FilterTime"
        Me.TB_FilterTime.Size = New System.Drawing.Size(73, 20)
        Me.TB_FilterTime.TabIndex = 5
        Me.TB_FilterTime.Text = "0"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(8, 236)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(305, 13)
        Me.label1.TabIndex = 4
        Me.label1.Text = "Filter time for the digital inputs in µs (0 to 65535). 0 for disabled :"
        '
        'B_StopEvent
        '
        Me.B_StopEvent.Enabled = False
        Me.B_StopEvent.ForeColor = System.Drawing.Color.Black
        Me.B_StopEvent.Location = New System.Drawing.Point(417, 230)
        Me.B_StopEvent.Name = "B_StopEvent"
        Me.B_StopEvent.Size = New System.Drawing.Size(247, 31)
        Me.B_StopEvent.TabIndex = 3
        Me.B_StopEvent.Text = "&Stop the event logic"
        Me.B_StopEvent.UseVisualStyleBackColor = True
        '
        'B_StartEvent
        '
        Me.B_StartEvent.ForeColor = System.Drawing.Color.Black
        Me.B_StartEvent.Location = New System.Drawing.Point(417, 193)
        Me.B_StartEvent.Name = "B_StartEvent"
        Me.B_StartEvent.Size = New System.Drawing.Size(247, 31)
        Me.B_StartEvent.TabIndex = 3
        Me.B_StartEvent.Text = "&Initialise the I/O ports and start the event logic"
        Me.B_StartEvent.UseVisualStyleBackColor = True
        '
        'RB_TimeStampUsed
        '
        Me.RB_TimeStampUsed.AutoSize = True
        Me.RB_TimeStampUsed.Location = New System.Drawing.Point(208, 199)
        Me.RB_TimeStampUsed.Name = "RB_TimeStampUsed"
        Me.RB_TimeStampUsed.Size = New System.Drawing.Size(105, 17)
        Me.RB_TimeStampUsed.TabIndex = 2
        Me.RB_TimeStampUsed.Text = "Time stamp used"
        Me.RB_TimeStampUsed.UseVisualStyleBackColor = True
        '
        'RB_TimeStampNotUsed
        '
        Me.RB_TimeStampNotUsed.AutoSize = True
        Me.RB_TimeStampNotUsed.Checked = True
        Me.RB_TimeStampNotUsed.Location = New System.Drawing.Point(11, 199)
        Me.RB_TimeStampNotUsed.Name = "RB_TimeStampNotUsed"
        Me.RB_TimeStampNotUsed.Size = New System.Drawing.Size(123, 17)
        Me.RB_TimeStampNotUsed.TabIndex = 2
        Me.RB_TimeStampNotUsed.TabStop = True
        Me.RB_TimeStampNotUsed.Text = "Time stamp not used"
        Me.RB_TimeStampNotUsed.UseVisualStyleBackColor = True
        '
        'L_Channel15
        '
        Me.L_Channel15.AutoSize = True
        Me.L_Channel15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Channel15.ForeColor = System.Drawing.Color.Blue
        Me.L_Channel15.Location = New System.Drawing.Point(506, 140)
        Me.L_Channel15.Name = "L_Channel15"
        Me.L_Channel15.Size = New System.Drawing.Size(71, 13)
        Me.L_Channel15.TabIndex = 1
        Me.L_Channel15.Text = "Channel 15"
        '
        'L_Channel7
        '
        Me.L_Channel7.AutoSize = True
        Me.L_Channel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Channel7.ForeColor = System.Drawing.Color.Blue
        Me.L_Channel7.Location = New System.Drawing.Point(506, 58)
        Me.L_Channel7.Name = "L_Channel7"
        Me.L_Channel7.Size = New System.Drawing.Size(64, 13)
        Me.L_Channel7.TabIndex = 1
        Me.L_Channel7.Text = "Channel 7"
        '
        'L_Channel11
        '
        Me.L_Channel11.AutoSize = True
        Me.L_Channel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Channel11.ForeColor = System.Drawing.Color.Blue
        Me.L_Channel11.Location = New System.Drawing.Point(506, 99)
        Me.L_Channel11.Name = "L_Channel11"
        Me.L_Channel11.Size = New System.Drawing.Size(71, 13)
        Me.L_Channel11.TabIndex = 1
        Me.L_Channel11.Text = "Channel 11"
        '
        'L_Channel3
        '
        Me.L_Channel3.AutoSize = True
        Me.L_Channel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Channel3.ForeColor = System.Drawing.Color.Blue
        Me.L_Channel3.Location = New System.Drawing.Point(506, 17)
        Me.L_Channel3.Name = "L_Channel3"
        Me.L_Channel3.Size = New System.Drawing.Size(64, 13)
        Me.L_Channel3.TabIndex = 1
        Me.L_Channel3.Text = "Channel 3"
        '
        'DisplayTimer
        '
        Me.DisplayTimer.Interval = 1
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(699, 783)
        Me.Controls.Add(Me.groupBox2)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.groupBox4)
        Me.Controls.Add(Me.groupBox3)
        Me.Controls.Add(Me.GB_EventConfiguration)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VB .NET Digital I/O read write sample"
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        Me.groupBox4.ResumeLayout(False)
        Me.groupBox4.PerformLayout()
        Me.groupBox3.ResumeLayout(False)
        Me.GB_EventConfiguration.ResumeLayout(False)
        Me.GB_EventConfiguration.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents L_Channel1 As System.Windows.Forms.Label
    Private WithEvents L_Channel12 As System.Windows.Forms.Label
    Private WithEvents L_Channel4 As System.Windows.Forms.Label
    Private WithEvents L_Channel8 As System.Windows.Forms.Label
    Private WithEvents CB_ConfigChannel15 As System.Windows.Forms.ComboBox
    Private WithEvents L_Channel0 As System.Windows.Forms.Label
    Private WithEvents CB_ConfigChannel14 As System.Windows.Forms.ComboBox
    Private WithEvents CB_ConfigChannel7 As System.Windows.Forms.ComboBox
    Private WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents L_Desciption As System.Windows.Forms.Label
    Private WithEvents CB_ConfigChannel11 As System.Windows.Forms.ComboBox
    Private WithEvents CB_ConfigChannel6 As System.Windows.Forms.ComboBox
    Private WithEvents CB_ConfigChannel13 As System.Windows.Forms.ComboBox
    Private WithEvents CB_ConfigChannel3 As System.Windows.Forms.ComboBox
    Private WithEvents CB_ConfigChannel10 As System.Windows.Forms.ComboBox
    Private WithEvents CB_ConfigChannel5 As System.Windows.Forms.ComboBox
    Private WithEvents CB_ConfigChannel12 As System.Windows.Forms.ComboBox
    Friend WithEvents TB_EventHistoric As System.Windows.Forms.TextBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents CB_ConfigChannel2 As System.Windows.Forms.ComboBox
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents B_Connection As System.Windows.Forms.Button
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents l_ModuleInfo As System.Windows.Forms.Label
    Private WithEvents label22 As System.Windows.Forms.Label
    Private WithEvents label21 As System.Windows.Forms.Label
    Private WithEvents label20 As System.Windows.Forms.Label
    Private WithEvents TB_IPAddress_3 As System.Windows.Forms.TextBox
    Private WithEvents TB_IPAddress_2 As System.Windows.Forms.TextBox
    Private WithEvents TB_IPAddress_1 As System.Windows.Forms.TextBox
    Private WithEvents TB_IPAddress_0 As System.Windows.Forms.TextBox
    Private WithEvents label19 As System.Windows.Forms.Label
    Private WithEvents groupBox4 As System.Windows.Forms.GroupBox
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents label17 As System.Windows.Forms.Label
    Private WithEvents label13 As System.Windows.Forms.Label
    Private WithEvents L_EventCounter As System.Windows.Forms.Label
    Private WithEvents L_TimeStamp As System.Windows.Forms.Label
    Private WithEvents label10 As System.Windows.Forms.Label
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents TB_ChannelState6 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelEvent6 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelState1 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelEvent1 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelState11 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelEvent11 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelState7 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelEvent7 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelState2 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelEvent2 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelState12 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelEvent12 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelState8 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelEvent8 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelState3 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelEvent3 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelState13 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelEvent13 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelState9 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelEvent9 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelState4 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelEvent4 As System.Windows.Forms.TextBox
    Private WithEvents TB_Low As System.Windows.Forms.TextBox
    Private WithEvents TB_Event As System.Windows.Forms.TextBox
    Private WithEvents TB_High As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelState15 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelState14 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelEvent15 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelState0 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelEvent14 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelState10 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelEvent0 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelState5 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelEvent10 As System.Windows.Forms.TextBox
    Private WithEvents TB_ChannelEvent5 As System.Windows.Forms.TextBox
    Private WithEvents TB_NotUsed As System.Windows.Forms.TextBox
    Private WithEvents label16 As System.Windows.Forms.Label
    Private WithEvents label11 As System.Windows.Forms.Label
    Private WithEvents label15 As System.Windows.Forms.Label
    Private WithEvents label9 As System.Windows.Forms.Label
    Private WithEvents label14 As System.Windows.Forms.Label
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents label12 As System.Windows.Forms.Label
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents CB_ConfigChannel9 As System.Windows.Forms.ComboBox
    Private WithEvents CB_ConfigChannel4 As System.Windows.Forms.ComboBox
    Private WithEvents CB_ConfigChannel8 As System.Windows.Forms.ComboBox
    Private WithEvents CB_ConfigChannel1 As System.Windows.Forms.ComboBox
    Private WithEvents CB_ConfigChannel0 As System.Windows.Forms.ComboBox
    Private WithEvents L_Channel9 As System.Windows.Forms.Label
    Private WithEvents L_Help As System.Windows.Forms.Label
    Private WithEvents groupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents L_Channel2 As System.Windows.Forms.Label
    Private WithEvents L_Channel13 As System.Windows.Forms.Label
    Private WithEvents L_Channel5 As System.Windows.Forms.Label
    Private WithEvents L_Channel10 As System.Windows.Forms.Label
    Private WithEvents L_Channel6 As System.Windows.Forms.Label
    Private WithEvents L_Channel14 As System.Windows.Forms.Label
    Private WithEvents GB_EventConfiguration As System.Windows.Forms.GroupBox
    Private WithEvents TB_FilterTime As System.Windows.Forms.TextBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents B_StopEvent As System.Windows.Forms.Button
    Private WithEvents B_StartEvent As System.Windows.Forms.Button
    Private WithEvents RB_TimeStampUsed As System.Windows.Forms.RadioButton
    Private WithEvents RB_TimeStampNotUsed As System.Windows.Forms.RadioButton
    Private WithEvents L_Channel15 As System.Windows.Forms.Label
    Private WithEvents L_Channel7 As System.Windows.Forms.Label
    Private WithEvents L_Channel11 As System.Windows.Forms.Label
    Private WithEvents L_Channel3 As System.Windows.Forms.Label
    Private WithEvents DisplayTimer As System.Windows.Forms.Timer

End Class
End Namespace
