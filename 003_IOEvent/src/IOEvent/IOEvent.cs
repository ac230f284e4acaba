using System.Threading;
using System;
using System.Windows.Forms;
using System.Drawing;
using System.ComponentModel;
using System.Text;
using System.Net.Sockets;
using CallaLor;
using Ini;
using ZenlaRix = CallaLor.ZenlaRix;
using MXCommon_WebReference = ReadWrite.MXCommon_WebReference;
using MSXE1516_WebReference = ReadWrite.MSXE1516_WebReference;

namespace IOEvent
{
  public class IOEvent : System.Windows.Forms.Form
  {
    private System.Windows.Forms.GroupBox groupBox2;
    private System.Windows.Forms.GroupBox groupBox3;
    private System.Windows.Forms.Label L_Desciption;
    private System.Windows.Forms.Label L_Help;
    private System.Windows.Forms.TextBox TB_IPAddress_3;
    private System.Windows.Forms.TextBox TB_IPAddress_2;
    private System.Windows.Forms.TextBox TB_IPAddress_1;
    private System.Windows.Forms.TextBox TB_IPAddress_0;
    private System.Windows.Forms.Label label19;
    private System.Windows.Forms.Label label20;
    private System.Windows.Forms.Label label21;
    private System.Windows.Forms.Label label22;
    private System.Windows.Forms.GroupBox GB_EventConfiguration;
    private System.Windows.Forms.ComboBox CB_ConfigChannel0;
    private System.Windows.Forms.Label L_Channel3;
    private System.Windows.Forms.Label L_Channel2;
    private System.Windows.Forms.Label L_Channel1;
    private System.Windows.Forms.Label L_Channel0;
    private System.Windows.Forms.ComboBox CB_ConfigChannel3;
    private System.Windows.Forms.ComboBox CB_ConfigChannel2;
    private System.Windows.Forms.ComboBox CB_ConfigChannel1;
    private System.Windows.Forms.Label L_Channel7;
    private System.Windows.Forms.Label L_Channel6;
    private System.Windows.Forms.Label L_Channel5;
    private System.Windows.Forms.Label L_Channel4;
    private System.Windows.Forms.ComboBox CB_ConfigChannel7;
    private System.Windows.Forms.ComboBox CB_ConfigChannel6;
    private System.Windows.Forms.ComboBox CB_ConfigChannel5;
    private System.Windows.Forms.ComboBox CB_ConfigChannel4;
    private System.Windows.Forms.Label L_Channel15;
    private System.Windows.Forms.Label L_Channel11;
    private System.Windows.Forms.Label L_Channel14;
    private System.Windows.Forms.Label L_Channel10;
    private System.Windows.Forms.Label L_Channel13;
    private System.Windows.Forms.Label L_Channel9;
    private System.Windows.Forms.Label L_Channel12;
    private System.Windows.Forms.Label L_Channel8;
    private System.Windows.Forms.ComboBox CB_ConfigChannel15;
    private System.Windows.Forms.ComboBox CB_ConfigChannel14;
    private System.Windows.Forms.ComboBox CB_ConfigChannel11;
    private System.Windows.Forms.ComboBox CB_ConfigChannel13;
    private System.Windows.Forms.ComboBox CB_ConfigChannel10;
    private System.Windows.Forms.ComboBox CB_ConfigChannel12;
    private System.Windows.Forms.ComboBox CB_ConfigChannel9;
    private System.Windows.Forms.ComboBox CB_ConfigChannel8;
    private System.Windows.Forms.RadioButton RB_TimeStampUsed;
    private System.Windows.Forms.RadioButton RB_TimeStampNotUsed;
    private System.Windows.Forms.GroupBox groupBox4;
    private System.Windows.Forms.TextBox TB_NotUsed;
    private System.Windows.Forms.TextBox TB_ChannelEvent6;
    private System.Windows.Forms.TextBox TB_ChannelEvent11;
    private System.Windows.Forms.TextBox TB_ChannelEvent7;
    private System.Windows.Forms.TextBox TB_ChannelEvent12;
    private System.Windows.Forms.TextBox TB_ChannelEvent8;
    private System.Windows.Forms.TextBox TB_ChannelEvent13;
    private System.Windows.Forms.TextBox TB_ChannelEvent9;
    private System.Windows.Forms.TextBox TB_ChannelEvent14;
    private System.Windows.Forms.TextBox TB_ChannelEvent10;
    private System.Windows.Forms.TextBox TB_ChannelEvent1;
    private System.Windows.Forms.TextBox TB_ChannelEvent2;
    private System.Windows.Forms.TextBox TB_ChannelEvent3;
    private System.Windows.Forms.TextBox TB_ChannelEvent4;
    private System.Windows.Forms.TextBox TB_ChannelEvent0;
    private System.Windows.Forms.TextBox TB_ChannelEvent5;
    private System.Windows.Forms.TextBox TB_Low;
    private System.Windows.Forms.TextBox TB_Event;
    private System.Windows.Forms.TextBox TB_High;
    private System.Windows.Forms.TextBox TB_ChannelEvent15;
    private System.Windows.Forms.Label label6;
    private System.Windows.Forms.Label label5;
    private System.Windows.Forms.Label label4;
    private System.Windows.Forms.Label label8;
    private System.Windows.Forms.Label label7;
    private System.Windows.Forms.Label label3;
    private System.Windows.Forms.Label label16;
    private System.Windows.Forms.Label label11;
    private System.Windows.Forms.Label label15;
    private System.Windows.Forms.Label label9;
    private System.Windows.Forms.Label label14;
    private System.Windows.Forms.Label label13;
    private System.Windows.Forms.Label label10;
    private System.Windows.Forms.Label label12;
    private System.Windows.Forms.TextBox TB_ChannelState6;
    private System.Windows.Forms.TextBox TB_ChannelState1;
    private System.Windows.Forms.TextBox TB_ChannelState11;
    private System.Windows.Forms.TextBox TB_ChannelState7;
    private System.Windows.Forms.TextBox TB_ChannelState2;
    private System.Windows.Forms.TextBox TB_ChannelState12;
    private System.Windows.Forms.TextBox TB_ChannelState8;
    private System.Windows.Forms.TextBox TB_ChannelState3;
    private System.Windows.Forms.TextBox TB_ChannelState13;
    private System.Windows.Forms.TextBox TB_ChannelState9;
    private System.Windows.Forms.TextBox TB_ChannelState4;
    private System.Windows.Forms.TextBox TB_ChannelState15;
    private System.Windows.Forms.TextBox TB_ChannelState14;
    private System.Windows.Forms.TextBox TB_ChannelState0;
    private System.Windows.Forms.TextBox TB_ChannelState10;
    private System.Windows.Forms.TextBox TB_ChannelState5;
    private System.Windows.Forms.Button B_StopEvent;
    private System.Windows.Forms.Button B_StartEvent;
    private System.Windows.Forms.Button B_Connection;
    internal System.Windows.Forms.TextBox TB_EventHistoric;
    private System.Windows.Forms.GroupBox groupBox1;
    private System.Windows.Forms.Label l_ModuleInfo;
    private System.Windows.Forms.Label label1;
    private System.Windows.Forms.TextBox TB_FilterTime;
    private System.Windows.Forms.Timer DisplayTimer;
    private System.Windows.Forms.Label L_TimeStamp;
    private System.Windows.Forms.Label label2;
    private System.Windows.Forms.Label L_EventCounter;
    private System.Windows.Forms.CheckBox CB_SaveInFile;
    private System.Windows.Forms.Button B_SelectFile;
    private System.Windows.Forms.SaveFileDialog OPF_SaveFile;
    private System.Windows.Forms.OpenFileDialog OPF_SelectFile;
    private System.Windows.Forms.TextBox TB_SaveFileName;
    private System.Windows.Forms.Button B_SaveInitialisation;
    private System.Windows.Forms.Button B_LoadInitialisation;
    private System.ComponentModel.IContainer components;
    /// <summary>
    /// Indicator colours copied from the four legend boxes in IOEvent_Load, so the per-channel
    /// boxes always use the legend's colours; NotUsedColor also serves as the cleared state.
    /// </summary>
    Color LowColor;
    Color HighColor;
    Color EventColor;
    Color NotUsedColor;

    public IOEvent()
    {
      //
      // Required for Windows Form Designer support
      //
      InitializeComponent();
    }

    ///<summary>
    /// Clean up any resources being used.
    ///</summary>
    protected override void Dispose( bool disposing )
    {
      if( disposing && (components != null) )
      {
        components.Dispose();
      }
      base.Dispose( disposing );
    }

    /// <summary>
    /// Builds every control and wires its handlers. GB_EventConfiguration starts disabled until a
    /// connection succeeds, B_StopEvent starts disabled, each channel combo carries its channel
    /// number in Tag, and DisplayTimer ticks every 1 ms once enabled.
    /// </summary>
    private void InitializeComponent()
    {
      this.components = new System.ComponentModel.Container();
      System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(IOEvent));
      this.groupBox2 = new System.Windows.Forms.GroupBox();
      this.L_Desciption = new System.Windows.Forms.Label();
      this.groupBox3 = new System.Windows.Forms.GroupBox();
      this.L_Help = new System.Windows.Forms.Label();
      this.TB_IPAddress_3 = new System.Windows.Forms.TextBox();
      this.TB_IPAddress_2 = new System.Windows.Forms.TextBox();
      this.TB_IPAddress_1 = new System.Windows.Forms.TextBox();
      this.TB_IPAddress_0 = new System.Windows.Forms.TextBox();
      this.label19 = new System.Windows.Forms.Label();
      this.label20 = new System.Windows.Forms.Label();
      this.label21 = new System.Windows.Forms.Label();
      this.label22 = new System.Windows.Forms.Label();
      this.GB_EventConfiguration = new System.Windows.Forms.GroupBox();
      this.B_SaveInitialisation = new System.Windows.Forms.Button();
      this.B_LoadInitialisation = new System.Windows.Forms.Button();
      this.TB_SaveFileName = new System.Windows.Forms.TextBox();
      this.B_SelectFile = new System.Windows.Forms.Button();
      this.CB_SaveInFile = new System.Windows.Forms.CheckBox();
      this.TB_FilterTime = new System.Windows.Forms.TextBox();
      this.label1 = new System.Windows.Forms.Label();
      this.B_StopEvent = new System.Windows.Forms.Button();
      this.B_StartEvent = new System.Windows.Forms.Button();
      this.RB_TimeStampUsed = new System.Windows.Forms.RadioButton();
      this.RB_TimeStampNotUsed = new System.Windows.Forms.RadioButton();
      this.L_Channel15 = new System.Windows.Forms.Label();
      this.L_Channel7 = new System.Windows.Forms.Label();
      this.L_Channel11 = new System.Windows.Forms.Label();
      this.L_Channel3 = new System.Windows.Forms.Label();
      this.L_Channel14 = new System.Windows.Forms.Label();
      this.L_Channel6 = new System.Windows.Forms.Label();
      this.L_Channel10 = new System.Windows.Forms.Label();
      this.L_Channel2 = new System.Windows.Forms.Label();
      this.L_Channel13 = new System.Windows.Forms.Label();
      this.L_Channel5 = new System.Windows.Forms.Label();
      this.L_Channel9 = new System.Windows.Forms.Label();
      this.L_Channel1 = new System.Windows.Forms.Label();
      this.L_Channel12 = new System.Windows.Forms.Label();
      this.L_Channel4 = new System.Windows.Forms.Label();
      this.L_Channel8 = new System.Windows.Forms.Label();
      this.CB_ConfigChannel15 = new System.Windows.Forms.ComboBox();
      this.L_Channel0 = new System.Windows.Forms.Label();
      this.CB_ConfigChannel14 = new System.Windows.Forms.ComboBox();
      this.CB_ConfigChannel7 = new System.Windows.Forms.ComboBox();
      this.CB_ConfigChannel11 = new System.Windows.Forms.ComboBox();
      this.CB_ConfigChannel6 = new System.Windows.Forms.ComboBox();
      this.CB_ConfigChannel13 = new System.Windows.Forms.ComboBox();
      this.CB_ConfigChannel3 = new System.Windows.Forms.ComboBox();
      this.CB_ConfigChannel10 = new System.Windows.Forms.ComboBox();
      this.CB_ConfigChannel5 = new System.Windows.Forms.ComboBox();
      this.CB_ConfigChannel12 = new System.Windows.Forms.ComboBox();
      this.CB_ConfigChannel2 = new System.Windows.Forms.ComboBox();
      this.CB_ConfigChannel9 = new System.Windows.Forms.ComboBox();
      this.CB_ConfigChannel4 = new System.Windows.Forms.ComboBox();
      this.CB_ConfigChannel8 = new System.Windows.Forms.ComboBox();
      this.CB_ConfigChannel1 = new System.Windows.Forms.ComboBox();
      this.CB_ConfigChannel0 = new System.Windows.Forms.ComboBox();
      this.groupBox4 = new System.Windows.Forms.GroupBox();
      this.TB_EventHistoric = new System.Windows.Forms.TextBox();
      this.label2 = new System.Windows.Forms.Label();
      this.label6 = new System.Windows.Forms.Label();
      this.label5 = new System.Windows.Forms.Label();
      this.label4 = new System.Windows.Forms.Label();
      this.label17 = new System.Windows.Forms.Label();
      this.label13 = new System.Windows.Forms.Label();
      this.L_EventCounter = new System.Windows.Forms.Label();
      this.L_TimeStamp = new System.Windows.Forms.Label();
      this.label10 = new System.Windows.Forms.Label();
      this.label3 = new System.Windows.Forms.Label();
      this.TB_ChannelState6 = new System.Windows.Forms.TextBox();
      this.TB_ChannelEvent6 = new System.Windows.Forms.TextBox();
      this.TB_ChannelState1 = new System.Windows.Forms.TextBox();
      this.TB_ChannelEvent1 = new System.Windows.Forms.TextBox();
      this.TB_ChannelState11 = new System.Windows.Forms.TextBox();
      this.TB_ChannelEvent11 = new System.Windows.Forms.TextBox();
      this.TB_ChannelState7 = new System.Windows.Forms.TextBox();
      this.TB_ChannelEvent7 = new System.Windows.Forms.TextBox();
      this.TB_ChannelState2 = new System.Windows.Forms.TextBox();
      this.TB_ChannelEvent2 = new System.Windows.Forms.TextBox();
      this.TB_ChannelState12 = new System.Windows.Forms.TextBox();
      this.TB_ChannelEvent12 = new System.Windows.Forms.TextBox();
      this.TB_ChannelState8 = new System.Windows.Forms.TextBox();
      this.TB_ChannelEvent8 = new System.Windows.Forms.TextBox();
      this.TB_ChannelState3 = new System.Windows.Forms.TextBox();
      this.TB_ChannelEvent3 = new System.Windows.Forms.TextBox();
      this.TB_ChannelState13 = new System.Windows.Forms.TextBox();
      this.TB_ChannelEvent13 = new System.Windows.Forms.TextBox();
      this.TB_ChannelState9 = new System.Windows.Forms.TextBox();
      this.TB_ChannelEvent9 = new System.Windows.Forms.TextBox();
      this.TB_ChannelState4 = new System.Windows.Forms.TextBox();
      this.TB_ChannelEvent4 = new System.Windows.Forms.TextBox();
      this.TB_Low = new System.Windows.Forms.TextBox();
      this.TB_Event = new System.Windows.Forms.TextBox();
      this.TB_High = new System.Windows.Forms.TextBox();
      this.TB_ChannelState15 = new System.Windows.Forms.TextBox();
      this.TB_ChannelState14 = new System.Windows.Forms.TextBox();
      this.TB_ChannelEvent15 = new System.Windows.Forms.TextBox();
      this.TB_ChannelState0 = new System.Windows.Forms.TextBox();
      this.TB_ChannelEvent14 = new System.Windows.Forms.TextBox();
      this.TB_ChannelState10 = new System.Windows.Forms.TextBox();
      this.TB_ChannelEvent0 = new System.Windows.Forms.TextBox();
      this.TB_ChannelState5 = new System.Windows.Forms.TextBox();
      this.TB_ChannelEvent10 = new System.Windows.Forms.TextBox();
      this.TB_ChannelEvent5 = new System.Windows.Forms.TextBox();
      this.TB_NotUsed = new System.Windows.Forms.TextBox();
      this.label16 = new System.Windows.Forms.Label();
      this.label11 = new System.Windows.Forms.Label();
      this.label15 = new System.Windows.Forms.Label();
      this.label9 = new System.Windows.Forms.Label();
      this.label14 = new System.Windows.Forms.Label();
      this.label8 = new System.Windows.Forms.Label();
      this.label12 = new System.Windows.Forms.Label();
      this.label7 = new System.Windows.Forms.Label();
      this.B_Connection = new System.Windows.Forms.Button();
      this.groupBox1 = new System.Windows.Forms.GroupBox();
      this.l_ModuleInfo = new System.Windows.Forms.Label();
      this.DisplayTimer = new System.Windows.Forms.Timer(this.components);
      this.OPF_SaveFile = new System.Windows.Forms.SaveFileDialog();
      this.OPF_SelectFile = new System.Windows.Forms.OpenFileDialog();
      this.groupBox2.SuspendLayout();
      this.groupBox3.SuspendLayout();
      this.GB_EventConfiguration.SuspendLayout();
      this.groupBox4.SuspendLayout();
      this.groupBox1.SuspendLayout();
      this.SuspendLayout();
      // 
      // groupBox2
      // 
      this.groupBox2.Controls.Add(this.L_Desciption);
      this.groupBox2.ForeColor = System.Drawing.Color.Blue;
      this.groupBox2.Location = new System.Drawing.Point(8, 8);
      this.groupBox2.Name = "groupBox2";
      this.groupBox2.Size = new System.Drawing.Size(987, 44);
      this.groupBox2.TabIndex = 10;
      this.groupBox2.TabStop = false;
      this.groupBox2.Text = "Description";
      // 
      // L_Desciption
      // 
      this.L_Desciption.ForeColor = System.Drawing.Color.Black;
      this.L_Desciption.Location = new System.Drawing.Point(8, 16);
      this.L_Desciption.Name = "L_Desciption";
      this.L_Desciption.Size = new System.Drawing.Size(657, 25);
      this.L_Desciption.TabIndex = 0;
      this.L_Desciption.Text = "This sample initialise all digital io ports (2 channels) as input and test the ev" +
          "ent logic.";
      // 
      // groupBox3
      // 
      this.groupBox3.Controls.Add(this.L_Help);
      this.groupBox3.ForeColor = System.Drawing.Color.Blue;
      this.groupBox3.Location = new System.Drawing.Point(8, 58);
      this.groupBox3.Name = "groupBox3";
      this.groupBox3.Size = new System.Drawing.Size(987, 56);
      this.groupBox3.TabIndex = 11;
      this.groupBox3.TabStop = false;
      this.groupBox3.Text = "Help";
      // 
      // L_Help
      // 
      this.L_Help.ForeColor = System.Drawing.Color.Black;
      this.L_Help.Location = new System.Drawing.Point(8, 16);
      this.L_Help.Name = "L_Help";
      this.L_Help.Size = new System.Drawing.Size(657, 32);
      this.L_Help.TabIndex = 0;
      this.L_Help.Text = "You must first enter the IP address of the MSX-E1516 module, than click on button" +
          " \"Module connection\". After this set the event mask and click \"Initialise the I" +
          "/O ports and start the event logic\"";
      // 
      // TB_IPAddress_3
      // 
      this.TB_IPAddress_3.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_IPAddress_3.ForeColor = System.Drawing.Color.Black;
      this.TB_IPAddress_3.Location = new System.Drawing.Point(412, 18);
      this.TB_IPAddress_3.MaxLength = 3;
      this.TB_IPAddress_3.Name = "TB_IPAddress_3";
      this.TB_IPAddress_3.Size = new System.Drawing.Size(40, 20);
      this.TB_IPAddress_3.TabIndex = 3;
      this.TB_IPAddress_3.Enter += new System.EventHandler(this.TB_IPAddress_3_Enter);
      // 
      // TB_IPAddress_2
      // 
      this.TB_IPAddress_2.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_IPAddress_2.ForeColor = System.Drawing.Color.Black;
      this.TB_IPAddress_2.Location = new System.Drawing.Point(348, 18);
      this.TB_IPAddress_2.MaxLength = 3;
      this.TB_IPAddress_2.Name = "TB_IPAddress_2";
      this.TB_IPAddress_2.Size = new System.Drawing.Size(40, 20);
      this.TB_IPAddress_2.TabIndex = 2;
      this.TB_IPAddress_2.Enter += new System.EventHandler(this.TB_IPAddress_2_Enter);
      // 
      // TB_IPAddress_1
      // 
      this.TB_IPAddress_1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_IPAddress_1.ForeColor = System.Drawing.Color.Black;
      this.TB_IPAddress_1.Location = new System.Drawing.Point(284, 18);
      this.TB_IPAddress_1.MaxLength = 3;
      this.TB_IPAddress_1.Name = "TB_IPAddress_1";
      this.TB_IPAddress_1.Size = new System.Drawing.Size(40, 20);
      this.TB_IPAddress_1.TabIndex = 1;
      this.TB_IPAddress_1.Enter += new System.EventHandler(this.TB_IPAddress_1_Enter);
      // 
      // TB_IPAddress_0
      // 
      this.TB_IPAddress_0.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_IPAddress_0.ForeColor = System.Drawing.Color.Black;
      this.TB_IPAddress_0.ImeMode = System.Windows.Forms.ImeMode.Disable;
      this.TB_IPAddress_0.Location = new System.Drawing.Point(220, 18);
      this.TB_IPAddress_0.MaxLength = 3;
      this.TB_IPAddress_0.Name = "TB_IPAddress_0";
      this.TB_IPAddress_0.Size = new System.Drawing.Size(40, 20);
      this.TB_IPAddress_0.TabIndex = 0;
      this.TB_IPAddress_0.Enter += new System.EventHandler(this.TB_IPAddress_0_Enter);
      // 
      // label19
      // 
      this.label19.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.label19.ForeColor = System.Drawing.Color.Black;
      this.label19.Location = new System.Drawing.Point(10, 22);
      this.label19.Name = "label19";
      this.label19.Size = new System.Drawing.Size(202, 16);
      this.label19.TabIndex = 13;
      this.label19.Text = "IP address of the MSX-E1516 module :";
      // 
      // label20
      // 
      this.label20.ForeColor = System.Drawing.Color.Black;
      this.label20.Location = new System.Drawing.Point(268, 26);
      this.label20.Name = "label20";
      this.label20.Size = new System.Drawing.Size(16, 16);
      this.label20.TabIndex = 18;
      this.label20.Text = ".";
      // 
      // label21
      // 
      this.label21.ForeColor = System.Drawing.Color.Black;
      this.label21.Location = new System.Drawing.Point(332, 26);
      this.label21.Name = "label21";
      this.label21.Size = new System.Drawing.Size(16, 16);
      this.label21.TabIndex = 19;
      this.label21.Text = ".";
      // 
      // label22
      // 
      this.label22.ForeColor = System.Drawing.Color.Black;
      this.label22.Location = new System.Drawing.Point(396, 26);
      this.label22.Name = "label22";
      this.label22.Size = new System.Drawing.Size(16, 16);
      this.label22.TabIndex = 20;
      this.label22.Text = ".";
      // 
      // GB_EventConfiguration
      // 
      this.GB_EventConfiguration.Controls.Add(this.B_SaveInitialisation);
      this.GB_EventConfiguration.Controls.Add(this.B_LoadInitialisation);
      this.GB_EventConfiguration.Controls.Add(this.TB_SaveFileName);
      this.GB_EventConfiguration.Controls.Add(this.B_SelectFile);
      this.GB_EventConfiguration.Controls.Add(this.CB_SaveInFile);
      this.GB_EventConfiguration.Controls.Add(this.TB_FilterTime);
      this.GB_EventConfiguration.Controls.Add(this.label1);
      this.GB_EventConfiguration.Controls.Add(this.B_StopEvent);
      this.GB_EventConfiguration.Controls.Add(this.B_StartEvent);
      this.GB_EventConfiguration.Controls.Add(this.RB_TimeStampUsed);
      this.GB_EventConfiguration.Controls.Add(this.RB_TimeStampNotUsed);
      this.GB_EventConfiguration.Controls.Add(this.L_Channel15);
      this.GB_EventConfiguration.Controls.Add(this.L_Channel7);
      this.GB_EventConfiguration.Controls.Add(this.L_Channel11);
      this.GB_EventConfiguration.Controls.Add(this.L_Channel3);
      this.GB_EventConfiguration.Controls.Add(this.L_Channel14);
      this.GB_EventConfiguration.Controls.Add(this.L_Channel6);
      this.GB_EventConfiguration.Controls.Add(this.L_Channel10);
      this.GB_EventConfiguration.Controls.Add(this.L_Channel2);
      this.GB_EventConfiguration.Controls.Add(this.L_Channel13);
      this.GB_EventConfiguration.Controls.Add(this.L_Channel5);
      this.GB_EventConfiguration.Controls.Add(this.L_Channel9);
      this.GB_EventConfiguration.Controls.Add(this.L_Channel1);
      this.GB_EventConfiguration.Controls.Add(this.L_Channel12);
      this.GB_EventConfiguration.Controls.Add(this.L_Channel4);
      this.GB_EventConfiguration.Controls.Add(this.L_Channel8);
      this.GB_EventConfiguration.Controls.Add(this.CB_ConfigChannel15);
      this.GB_EventConfiguration.Controls.Add(this.L_Channel0);
      this.GB_EventConfiguration.Controls.Add(this.CB_ConfigChannel14);
      this.GB_EventConfiguration.Controls.Add(this.CB_ConfigChannel7);
      this.GB_EventConfiguration.Controls.Add(this.CB_ConfigChannel11);
      this.GB_EventConfiguration.Controls.Add(this.CB_ConfigChannel6);
      this.GB_EventConfiguration.Controls.Add(this.CB_ConfigChannel13);
      this.GB_EventConfiguration.Controls.Add(this.CB_ConfigChannel3);
      this.GB_EventConfiguration.Controls.Add(this.CB_ConfigChannel10);
      this.GB_EventConfiguration.Controls.Add(this.CB_ConfigChannel5);
      this.GB_EventConfiguration.Controls.Add(this.CB_ConfigChannel12);
      this.GB_EventConfiguration.Controls.Add(this.CB_ConfigChannel2);
      this.GB_EventConfiguration.Controls.Add(this.CB_ConfigChannel9);
      this.GB_EventConfiguration.Controls.Add(this.CB_ConfigChannel4);
      this.GB_EventConfiguration.Controls.Add(this.CB_ConfigChannel8);
      this.GB_EventConfiguration.Controls.Add(this.CB_ConfigChannel1);
      this.GB_EventConfiguration.Controls.Add(this.CB_ConfigChannel0);
      this.GB_EventConfiguration.Enabled = false;
      this.GB_EventConfiguration.ForeColor = System.Drawing.Color.Blue;
      this.GB_EventConfiguration.Location = new System.Drawing.Point(8, 199);
      this.GB_EventConfiguration.Name = "GB_EventConfiguration";
      this.GB_EventConfiguration.Size = new System.Drawing.Size(987, 304);
      this.GB_EventConfiguration.TabIndex = 10;
      this.GB_EventConfiguration.TabStop = false;
      this.GB_EventConfiguration.Text = "Digital input event configuration";
      // 
      // B_SaveInitialisation
      // 
      this.B_SaveInitialisation.ForeColor = System.Drawing.Color.Black;
      this.B_SaveInitialisation.Location = new System.Drawing.Point(722, 156);
      this.B_SaveInitialisation.Name = "B_SaveInitialisation";
      this.B_SaveInitialisation.Size = new System.Drawing.Size(247, 31);
      this.B_SaveInitialisation.TabIndex = 11;
      this.B_SaveInitialisation.Text = "Sa&ve initialisation";
      this.B_SaveInitialisation.UseVisualStyleBackColor = true;
      this.B_SaveInitialisation.Click += new System.EventHandler(this.B_SaveInitialisation_Click);
      // 
      // B_LoadInitialisation
      // 
      this.B_LoadInitialisation.ForeColor = System.Drawing.Color.Black;
      this.B_LoadInitialisation.Location = new System.Drawing.Point(722, 115);
      this.B_LoadInitialisation.Name = "B_LoadInitialisation";
      this.B_LoadInitialisation.Size = new System.Drawing.Size(247, 31);
      this.B_LoadInitialisation.TabIndex = 10;
      this.B_LoadInitialisation.Text = "&Load initialisation";
      this.B_LoadInitialisation.UseVisualStyleBackColor = true;
      this.B_LoadInitialisation.Click += new System.EventHandler(this.B_LoadInitialisation_Click);
      // 
      // TB_SaveFileName
      // 
      this.TB_SaveFileName.BorderStyle = System.Windows.Forms.BorderStyle.None;
      this.TB_SaveFileName.Location = new System.Drawing.Point(106, 259);
      this.TB_SaveFileName.Multiline = true;
      this.TB_SaveFileName.Name = "TB_SaveFileName";
      this.TB_SaveFileName.ReadOnly = true;
      this.TB_SaveFileName.ScrollBars = System.Windows.Forms.ScrollBars.Both;
      this.TB_SaveFileName.Size = new System.Drawing.Size(863, 38);
      this.TB_SaveFileName.TabIndex = 9;
      // 
      // B_SelectFile
      // 
      this.B_SelectFile.ForeColor = System.Drawing.Color.Black;
      this.B_SelectFile.Location = new System.Drawing.Point(11, 259);
      this.B_SelectFile.Name = "B_SelectFile";
      this.B_SelectFile.Size = new System.Drawing.Size(75, 23);
      this.B_SelectFile.TabIndex = 7;
      this.B_SelectFile.Text = "Select &file";
      this.B_SelectFile.UseVisualStyleBackColor = true;
      this.B_SelectFile.Click += new System.EventHandler(this.B_SelectFile_Click);
      // 
      // CB_SaveInFile
      // 
      this.CB_SaveInFile.AutoSize = true;
      this.CB_SaveInFile.Location = new System.Drawing.Point(12, 238);
      this.CB_SaveInFile.Name = "CB_SaveInFile";
      this.CB_SaveInFile.Size = new System.Drawing.Size(108, 17);
      this.CB_SaveInFile.TabIndex = 6;
      this.CB_SaveInFile.Text = "Save event in file";
      this.CB_SaveInFile.UseVisualStyleBackColor = true;
      // 
      // TB_FilterTime
      // 
      this.TB_FilterTime.Location = new System.Drawing.Point(336, 214);
      this.TB_FilterTime.Name = "TB_FilterTime";
      this.TB_FilterTime.Size = new System.Drawing.Size(73, 20);
      this.TB_FilterTime.TabIndex = 5;
      this.TB_FilterTime.Text = "0";
      // 
      // label1
      // 
      this.label1.AutoSize = true;
      this.label1.Location = new System.Drawing.Point(8, 216);
      this.label1.Name = "label1";
      this.label1.Size = new System.Drawing.Size(305, 13);
      this.label1.TabIndex = 4;
      this.label1.Text = "Filter time for the digital inputs in \u00b5s (0 to 65535). 0 for disabled :";
      // 
      // B_StopEvent
      // 
      this.B_StopEvent.Enabled = false;
      this.B_StopEvent.ForeColor = System.Drawing.Color.Black;
      this.B_StopEvent.Location = new System.Drawing.Point(722, 74);
      this.B_StopEvent.Name = "B_StopEvent";
      this.B_StopEvent.Size = new System.Drawing.Size(247, 31);
      this.B_StopEvent.TabIndex = 3;
      this.B_StopEvent.Text = "&Stop the event logic";
      this.B_StopEvent.UseVisualStyleBackColor = true;
      this.B_StopEvent.Click += new System.EventHandler(this.B_StopEvent_Click);
      // 
      // B_StartEvent
      // 
      this.B_StartEvent.ForeColor = System.Drawing.Color.Black;
      this.B_StartEvent.Location = new System.Drawing.Point(722, 33);
      this.B_StartEvent.Name = "B_StartEvent";
      this.B_StartEvent.Size = new System.Drawing.Size(247, 31);
      this.B_StartEvent.TabIndex = 3;
      this.B_StartEvent.Text = "&Initialise the I/O ports and start the event logic";
      this.B_StartEvent.UseVisualStyleBackColor = true;
      this.B_StartEvent.Click += new System.EventHandler(this.B_StartEvent_Click);
      // 
      // RB_TimeStampUsed
      // 
      this.RB_TimeStampUsed.AutoSize = true;
      this.RB_TimeStampUsed.Location = new System.Drawing.Point(208, 188);
      this.RB_TimeStampUsed.Name = "RB_TimeStampUsed";
      this.RB_TimeStampUsed.Size = new System.Drawing.Size(105, 17);
      this.RB_TimeStampUsed.TabIndex = 2;
      this.RB_TimeStampUsed.Text = "Time stamp used";
      this.RB_TimeStampUsed.UseVisualStyleBackColor = true;
      // 
      // RB_TimeStampNotUsed
      // 
      this.RB_TimeStampNotUsed.AutoSize = true;
      this.RB_TimeStampNotUsed.Checked = true;
      this.RB_TimeStampNotUsed.Location = new System.Drawing.Point(11, 188);
      this.RB_TimeStampNotUsed.Name = "RB_TimeStampNotUsed";
      this.RB_TimeStampNotUsed.Size = new System.Drawing.Size(123, 17);
      this.RB_TimeStampNotUsed.TabIndex = 2;
      this.RB_TimeStampNotUsed.TabStop = true;
      this.RB_TimeStampNotUsed.Text = "Time stamp not used";
      this.RB_TimeStampNotUsed.UseVisualStyleBackColor = true;
      // 
      // L_Channel15
      // 
      this.L_Channel15.AutoSize = true;
      this.L_Channel15.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.L_Channel15.ForeColor = System.Drawing.Color.Blue;
      this.L_Channel15.Location = new System.Drawing.Point(506, 140);
      this.L_Channel15.Name = "L_Channel15";
      this.L_Channel15.Size = new System.Drawing.Size(71, 13);
      this.L_Channel15.TabIndex = 1;
      this.L_Channel15.Text = "Channel 15";
      // 
      // L_Channel7
      // 
      this.L_Channel7.AutoSize = true;
      this.L_Channel7.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.L_Channel7.ForeColor = System.Drawing.Color.Blue;
      this.L_Channel7.Location = new System.Drawing.Point(506, 58);
      this.L_Channel7.Name = "L_Channel7";
      this.L_Channel7.Size = new System.Drawing.Size(64, 13);
      this.L_Channel7.TabIndex = 1;
      this.L_Channel7.Text = "Channel 7";
      // 
      // L_Channel11
      // 
      this.L_Channel11.AutoSize = true;
      this.L_Channel11.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.L_Channel11.ForeColor = System.Drawing.Color.Blue;
      this.L_Channel11.Location = new System.Drawing.Point(506, 99);
      this.L_Channel11.Name = "L_Channel11";
      this.L_Channel11.Size = new System.Drawing.Size(71, 13);
      this.L_Channel11.TabIndex = 1;
      this.L_Channel11.Text = "Channel 11";
      // 
      // L_Channel3
      // 
      this.L_Channel3.AutoSize = true;
      this.L_Channel3.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.L_Channel3.ForeColor = System.Drawing.Color.Blue;
      this.L_Channel3.Location = new System.Drawing.Point(506, 17);
      this.L_Channel3.Name = "L_Channel3";
      this.L_Channel3.Size = new System.Drawing.Size(64, 13);
      this.L_Channel3.TabIndex = 1;
      this.L_Channel3.Text = "Channel 3";
      // 
      // L_Channel14
      // 
      this.L_Channel14.AutoSize = true;
      this.L_Channel14.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.L_Channel14.ForeColor = System.Drawing.Color.Blue;
      this.L_Channel14.Location = new System.Drawing.Point(338, 139);
      this.L_Channel14.Name = "L_Channel14";
      this.L_Channel14.Size = new System.Drawing.Size(71, 13);
      this.L_Channel14.TabIndex = 1;
      this.L_Channel14.Text = "Channel 14";
      // 
      // L_Channel6
      // 
      this.L_Channel6.AutoSize = true;
      this.L_Channel6.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.L_Channel6.ForeColor = System.Drawing.Color.Blue;
      this.L_Channel6.Location = new System.Drawing.Point(338, 57);
      this.L_Channel6.Name = "L_Channel6";
      this.L_Channel6.Size = new System.Drawing.Size(64, 13);
      this.L_Channel6.TabIndex = 1;
      this.L_Channel6.Text = "Channel 6";
      // 
      // L_Channel10
      // 
      this.L_Channel10.AutoSize = true;
      this.L_Channel10.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.L_Channel10.ForeColor = System.Drawing.Color.Blue;
      this.L_Channel10.Location = new System.Drawing.Point(338, 98);
      this.L_Channel10.Name = "L_Channel10";
      this.L_Channel10.Size = new System.Drawing.Size(71, 13);
      this.L_Channel10.TabIndex = 1;
      this.L_Channel10.Text = "Channel 10";
      // 
      // L_Channel2
      // 
      this.L_Channel2.AutoSize = true;
      this.L_Channel2.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.L_Channel2.ForeColor = System.Drawing.Color.Blue;
      this.L_Channel2.Location = new System.Drawing.Point(338, 16);
      this.L_Channel2.Name = "L_Channel2";
      this.L_Channel2.Size = new System.Drawing.Size(64, 13);
      this.L_Channel2.TabIndex = 1;
      this.L_Channel2.Text = "Channel 2";
      // 
      // L_Channel13
      // 
      this.L_Channel13.AutoSize = true;
      this.L_Channel13.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.L_Channel13.ForeColor = System.Drawing.Color.Blue;
      this.L_Channel13.Location = new System.Drawing.Point(173, 139);
      this.L_Channel13.Name = "L_Channel13";
      this.L_Channel13.Size = new System.Drawing.Size(71, 13);
      this.L_Channel13.TabIndex = 1;
      this.L_Channel13.Text = "Channel 13";
      // 
      // L_Channel5
      // 
      this.L_Channel5.AutoSize = true;
      this.L_Channel5.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.L_Channel5.ForeColor = System.Drawing.Color.Blue;
      this.L_Channel5.Location = new System.Drawing.Point(173, 57);
      this.L_Channel5.Name = "L_Channel5";
      this.L_Channel5.Size = new System.Drawing.Size(64, 13);
      this.L_Channel5.TabIndex = 1;
      this.L_Channel5.Text = "Channel 5";
      // 
      // L_Channel9
      // 
      this.L_Channel9.AutoSize = true;
      this.L_Channel9.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.L_Channel9.ForeColor = System.Drawing.Color.Blue;
      this.L_Channel9.Location = new System.Drawing.Point(173, 98);
      this.L_Channel9.Name = "L_Channel9";
      this.L_Channel9.Size = new System.Drawing.Size(64, 13);
      this.L_Channel9.TabIndex = 1;
      this.L_Channel9.Text = "Channel 9";
      // 
      // L_Channel1
      // 
      this.L_Channel1.AutoSize = true;
      this.L_Channel1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.L_Channel1.ForeColor = System.Drawing.Color.Blue;
      this.L_Channel1.Location = new System.Drawing.Point(173, 16);
      this.L_Channel1.Name = "L_Channel1";
      this.L_Channel1.Size = new System.Drawing.Size(64, 13);
      this.L_Channel1.TabIndex = 1;
      this.L_Channel1.Text = "Channel 1";
      // 
      // L_Channel12
      // 
      this.L_Channel12.AutoSize = true;
      this.L_Channel12.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.L_Channel12.ForeColor = System.Drawing.Color.Blue;
      this.L_Channel12.Location = new System.Drawing.Point(8, 139);
      this.L_Channel12.Name = "L_Channel12";
      this.L_Channel12.Size = new System.Drawing.Size(71, 13);
      this.L_Channel12.TabIndex = 1;
      this.L_Channel12.Text = "Channel 12";
      // 
      // L_Channel4
      // 
      this.L_Channel4.AutoSize = true;
      this.L_Channel4.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.L_Channel4.ForeColor = System.Drawing.Color.Blue;
      this.L_Channel4.Location = new System.Drawing.Point(8, 57);
      this.L_Channel4.Name = "L_Channel4";
      this.L_Channel4.Size = new System.Drawing.Size(64, 13);
      this.L_Channel4.TabIndex = 1;
      this.L_Channel4.Text = "Channel 4";
      // 
      // L_Channel8
      // 
      this.L_Channel8.AutoSize = true;
      this.L_Channel8.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.L_Channel8.ForeColor = System.Drawing.Color.Blue;
      this.L_Channel8.Location = new System.Drawing.Point(8, 98);
      this.L_Channel8.Name = "L_Channel8";
      this.L_Channel8.Size = new System.Drawing.Size(64, 13);
      this.L_Channel8.TabIndex = 1;
      this.L_Channel8.Text = "Channel 8";
      // 
      // CB_ConfigChannel15
      // 
      this.CB_ConfigChannel15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.CB_ConfigChannel15.FormattingEnabled = true;
      this.CB_ConfigChannel15.Items.AddRange(new object[] {
                                                            "Not used",
                                                            "Event react on falling edge",
                                                            "Event react on rising edge",
                                                            "Event react on both edge"});
      this.CB_ConfigChannel15.Location = new System.Drawing.Point(506, 156);
      this.CB_ConfigChannel15.Name = "CB_ConfigChannel15";
      this.CB_ConfigChannel15.Size = new System.Drawing.Size(159, 21);
      this.CB_ConfigChannel15.TabIndex = 0;
      this.CB_ConfigChannel15.Tag = "15";
      this.CB_ConfigChannel15.SelectedIndexChanged += new System.EventHandler(this.CB_ConfigChannel_SelectedIndexChanged);
      // 
      // L_Channel0
      // 
      this.L_Channel0.AutoSize = true;
      this.L_Channel0.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.L_Channel0.ForeColor = System.Drawing.Color.Blue;
      this.L_Channel0.Location = new System.Drawing.Point(8, 16);
      this.L_Channel0.Name = "L_Channel0";
      this.L_Channel0.Size = new System.Drawing.Size(64, 13);
      this.L_Channel0.TabIndex = 1;
      this.L_Channel0.Text = "Channel 0";
      // 
      // CB_ConfigChannel14
      // 
      this.CB_ConfigChannel14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.CB_ConfigChannel14.FormattingEnabled = true;
      this.CB_ConfigChannel14.Items.AddRange(new object[] {
                                                            "Not used",
                                                            "Event react on falling edge",
                                                            "Event react on rising edge",
                                                            "Event react on both edge"});
      this.CB_ConfigChannel14.Location = new System.Drawing.Point(341, 156);
      this.CB_ConfigChannel14.Name = "CB_ConfigChannel14";
      this.CB_ConfigChannel14.Size = new System.Drawing.Size(159, 21);
      this.CB_ConfigChannel14.TabIndex = 0;
      this.CB_ConfigChannel14.Tag = "14";
      this.CB_ConfigChannel14.SelectedIndexChanged += new System.EventHandler(this.CB_ConfigChannel_SelectedIndexChanged);
      // 
      // CB_ConfigChannel7
      // 
      this.CB_ConfigChannel7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.CB_ConfigChannel7.FormattingEnabled = true;
      this.CB_ConfigChannel7.Items.AddRange(new object[] {
                                                           "Not used",
                                                           "Event react on falling edge",
                                                           "Event react on rising edge",
                                                           "Event react on both edge"});
      this.CB_ConfigChannel7.Location = new System.Drawing.Point(506, 74);
      this.CB_ConfigChannel7.Name = "CB_ConfigChannel7";
      this.CB_ConfigChannel7.Size = new System.Drawing.Size(159, 21);
      this.CB_ConfigChannel7.TabIndex = 0;
      this.CB_ConfigChannel7.Tag = "7";
      this.CB_ConfigChannel7.SelectedIndexChanged += new System.EventHandler(this.CB_ConfigChannel_SelectedIndexChanged);
      // 
      // CB_ConfigChannel11
      // 
      this.CB_ConfigChannel11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.CB_ConfigChannel11.FormattingEnabled = true;
      this.CB_ConfigChannel11.Items.AddRange(new object[] {
                                                            "Not used",
                                                            "Event react on falling edge",
                                                            "Event react on rising edge",
                                                            "Event react on both edge"});
      this.CB_ConfigChannel11.Location = new System.Drawing.Point(506, 115);
      this.CB_ConfigChannel11.Name = "CB_ConfigChannel11";
      this.CB_ConfigChannel11.Size = new System.Drawing.Size(159, 21);
      this.CB_ConfigChannel11.TabIndex = 0;
      this.CB_ConfigChannel11.Tag = "11";
      this.CB_ConfigChannel11.SelectedIndexChanged += new System.EventHandler(this.CB_ConfigChannel_SelectedIndexChanged);
      // 
      // CB_ConfigChannel6
      // 
      this.CB_ConfigChannel6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.CB_ConfigChannel6.FormattingEnabled = true;
      this.CB_ConfigChannel6.Items.AddRange(new object[] {
                                                           "Not used",
                                                           "Event react on falling edge",
                                                           "Event react on rising edge",
                                                           "Event react on both edge"});
      this.CB_ConfigChannel6.Location = new System.Drawing.Point(341, 74);
      this.CB_ConfigChannel6.Name = "CB_ConfigChannel6";
      this.CB_ConfigChannel6.Size = new System.Drawing.Size(159, 21);
      this.CB_ConfigChannel6.TabIndex = 0;
      this.CB_ConfigChannel6.Tag = "6";
      this.CB_ConfigChannel6.SelectedIndexChanged += new System.EventHandler(this.CB_ConfigChannel_SelectedIndexChanged);
      // 
      // CB_ConfigChannel13
      // 
      this.CB_ConfigChannel13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.CB_ConfigChannel13.FormattingEnabled = true;
      this.CB_ConfigChannel13.Items.AddRange(new object[] {
                                                            "Not used",
                                                            "Event react on falling edge",
                                                            "Event react on rising edge",
                                                            "Event react on both edge"});
      this.CB_ConfigChannel13.Location = new System.Drawing.Point(176, 156);
      this.CB_ConfigChannel13.Name = "CB_ConfigChannel13";
      this.CB_ConfigChannel13.Size = new System.Drawing.Size(159, 21);
      this.CB_ConfigChannel13.TabIndex = 0;
      this.CB_ConfigChannel13.Tag = "13";
      this.CB_ConfigChannel13.SelectedIndexChanged += new System.EventHandler(this.CB_ConfigChannel_SelectedIndexChanged);
      // 
      // CB_ConfigChannel3
      // 
      this.CB_ConfigChannel3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.CB_ConfigChannel3.FormattingEnabled = true;
      this.CB_ConfigChannel3.Items.AddRange(new object[] {
                                                           "Not used",
                                                           "Event react on falling edge",
                                                           "Event react on rising edge",
                                                           "Event react on both edge"});
      this.CB_ConfigChannel3.Location = new System.Drawing.Point(506, 33);
      this.CB_ConfigChannel3.Name = "CB_ConfigChannel3";
      this.CB_ConfigChannel3.Size = new System.Drawing.Size(159, 21);
      this.CB_ConfigChannel3.TabIndex = 0;
      this.CB_ConfigChannel3.Tag = "3";
      this.CB_ConfigChannel3.SelectedIndexChanged += new System.EventHandler(this.CB_ConfigChannel_SelectedIndexChanged);
      // 
      // CB_ConfigChannel10
      // 
      this.CB_ConfigChannel10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.CB_ConfigChannel10.FormattingEnabled = true;
      this.CB_ConfigChannel10.Items.AddRange(new object[] {
                                                            "Not used",
                                                            "Event react on falling edge",
                                                            "Event react on rising edge",
                                                            "Event react on both edge"});
      this.CB_ConfigChannel10.Location = new System.Drawing.Point(341, 115);
      this.CB_ConfigChannel10.Name = "CB_ConfigChannel10";
      this.CB_ConfigChannel10.Size = new System.Drawing.Size(159, 21);
      this.CB_ConfigChannel10.TabIndex = 0;
      this.CB_ConfigChannel10.Tag = "10";
      this.CB_ConfigChannel10.SelectedIndexChanged += new System.EventHandler(this.CB_ConfigChannel_SelectedIndexChanged);
      // 
      // CB_ConfigChannel5
      // 
      this.CB_ConfigChannel5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.CB_ConfigChannel5.FormattingEnabled = true;
      this.CB_ConfigChannel5.Items.AddRange(new object[] {
                                                           "Not used",
                                                           "Event react on falling edge",
                                                           "Event react on rising edge",
                                                           "Event react on both edge"});
      this.CB_ConfigChannel5.Location = new System.Drawing.Point(176, 74);
      this.CB_ConfigChannel5.Name = "CB_ConfigChannel5";
      this.CB_ConfigChannel5.Size = new System.Drawing.Size(159, 21);
      this.CB_ConfigChannel5.TabIndex = 0;
      this.CB_ConfigChannel5.Tag = "5";
      this.CB_ConfigChannel5.SelectedIndexChanged += new System.EventHandler(this.CB_ConfigChannel_SelectedIndexChanged);
      // 
      // CB_ConfigChannel12
      // 
      this.CB_ConfigChannel12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.CB_ConfigChannel12.FormattingEnabled = true;
      this.CB_ConfigChannel12.Items.AddRange(new object[] {
                                                            "Not used",
                                                            "Event react on falling edge",
                                                            "Event react on rising edge",
                                                            "Event react on both edge"});
      this.CB_ConfigChannel12.Location = new System.Drawing.Point(11, 156);
      this.CB_ConfigChannel12.Name = "CB_ConfigChannel12";
      this.CB_ConfigChannel12.Size = new System.Drawing.Size(159, 21);
      this.CB_ConfigChannel12.TabIndex = 0;
      this.CB_ConfigChannel12.Tag = "12";
      this.CB_ConfigChannel12.SelectedIndexChanged += new System.EventHandler(this.CB_ConfigChannel_SelectedIndexChanged);
      // 
      // CB_ConfigChannel2
      // 
      this.CB_ConfigChannel2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.CB_ConfigChannel2.FormattingEnabled = true;
      this.CB_ConfigChannel2.Items.AddRange(new object[] {
                                                           "Not used",
                                                           "Event react on falling edge",
                                                           "Event react on rising edge",
                                                           "Event react on both edge"});
      this.CB_ConfigChannel2.Location = new System.Drawing.Point(341, 33);
      this.CB_ConfigChannel2.Name = "CB_ConfigChannel2";
      this.CB_ConfigChannel2.Size = new System.Drawing.Size(159, 21);
      this.CB_ConfigChannel2.TabIndex = 0;
      this.CB_ConfigChannel2.Tag = "2";
      this.CB_ConfigChannel2.SelectedIndexChanged += new System.EventHandler(this.CB_ConfigChannel_SelectedIndexChanged);
      // 
      // CB_ConfigChannel9
      // 
      this.CB_ConfigChannel9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.CB_ConfigChannel9.FormattingEnabled = true;
      this.CB_ConfigChannel9.Items.AddRange(new object[] {
                                                           "Not used",
                                                           "Event react on falling edge",
                                                           "Event react on rising edge",
                                                           "Event react on both edge"});
      this.CB_ConfigChannel9.Location = new System.Drawing.Point(176, 115);
      this.CB_ConfigChannel9.Name = "CB_ConfigChannel9";
      this.CB_ConfigChannel9.Size = new System.Drawing.Size(159, 21);
      this.CB_ConfigChannel9.TabIndex = 0;
      this.CB_ConfigChannel9.Tag = "9";
      this.CB_ConfigChannel9.SelectedIndexChanged += new System.EventHandler(this.CB_ConfigChannel_SelectedIndexChanged);
      // 
      // CB_ConfigChannel4
      // 
      this.CB_ConfigChannel4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.CB_ConfigChannel4.FormattingEnabled = true;
      this.CB_ConfigChannel4.Items.AddRange(new object[] {
                                                           "Not used",
                                                           "Event react on falling edge",
                                                           "Event react on rising edge",
                                                           "Event react on both edge"});
      this.CB_ConfigChannel4.Location = new System.Drawing.Point(11, 74);
      this.CB_ConfigChannel4.Name = "CB_ConfigChannel4";
      this.CB_ConfigChannel4.Size = new System.Drawing.Size(159, 21);
      this.CB_ConfigChannel4.TabIndex = 0;
      this.CB_ConfigChannel4.Tag = "4";
      this.CB_ConfigChannel4.SelectedIndexChanged += new System.EventHandler(this.CB_ConfigChannel_SelectedIndexChanged);
      // 
      // CB_ConfigChannel8
      // 
      this.CB_ConfigChannel8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.CB_ConfigChannel8.FormattingEnabled = true;
      this.CB_ConfigChannel8.Items.AddRange(new object[] {
                                                           "Not used",
                                                           "Event react on falling edge",
                                                           "Event react on rising edge",
                                                           "Event react on both edge"});
      this.CB_ConfigChannel8.Location = new System.Drawing.Point(11, 115);
      this.CB_ConfigChannel8.Name = "CB_ConfigChannel8";
      this.CB_ConfigChannel8.Size = new System.Drawing.Size(159, 21);
      this.CB_ConfigChannel8.TabIndex = 0;
      this.CB_ConfigChannel8.Tag = "8";
      this.CB_ConfigChannel8.SelectedIndexChanged += new System.EventHandler(this.CB_ConfigChannel_SelectedIndexChanged);
      // 
      // CB_ConfigChannel1
      // 
      this.CB_ConfigChannel1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.CB_ConfigChannel1.FormattingEnabled = true;
      this.CB_ConfigChannel1.Items.AddRange(new object[] {
                                                           "Not used",
                                                           "Event react on falling edge",
                                                           "Event react on rising edge",
                                                           "Event react on both edge"});
      this.CB_ConfigChannel1.Location = new System.Drawing.Point(176, 33);
      this.CB_ConfigChannel1.Name = "CB_ConfigChannel1";
      this.CB_ConfigChannel1.Size = new System.Drawing.Size(159, 21);
      this.CB_ConfigChannel1.TabIndex = 0;
      this.CB_ConfigChannel1.Tag = "1";
      this.CB_ConfigChannel1.SelectedIndexChanged += new System.EventHandler(this.CB_ConfigChannel_SelectedIndexChanged);
      // 
      // CB_ConfigChannel0
      // 
      this.CB_ConfigChannel0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.CB_ConfigChannel0.FormattingEnabled = true;
      this.CB_ConfigChannel0.Items.AddRange(new object[] {
                                                           "Not used",
                                                           "Event react on falling edge",
                                                           "Event react on rising edge",
                                                           "Event react on both edge"});
      this.CB_ConfigChannel0.Location = new System.Drawing.Point(11, 33);
      this.CB_ConfigChannel0.Name = "CB_ConfigChannel0";
      this.CB_ConfigChannel0.Size = new System.Drawing.Size(159, 21);
      this.CB_ConfigChannel0.TabIndex = 0;
      this.CB_ConfigChannel0.Tag = "0";
      this.CB_ConfigChannel0.SelectedIndexChanged += new System.EventHandler(this.CB_ConfigChannel_SelectedIndexChanged);
      // 
      // groupBox4
      // 
      this.groupBox4.Controls.Add(this.TB_EventHistoric);
      this.groupBox4.Controls.Add(this.label2);
      this.groupBox4.Controls.Add(this.label6);
      this.groupBox4.Controls.Add(this.label5);
      this.groupBox4.Controls.Add(this.label4);
      this.groupBox4.Controls.Add(this.label17);
      this.groupBox4.Controls.Add(this.label13);
      this.groupBox4.Controls.Add(this.L_EventCounter);
      this.groupBox4.Controls.Add(this.L_TimeStamp);
      this.groupBox4.Controls.Add(this.label10);
      this.groupBox4.Controls.Add(this.label3);
      this.groupBox4.Controls.Add(this.TB_ChannelState6);
      this.groupBox4.Controls.Add(this.TB_ChannelEvent6);
      this.groupBox4.Controls.Add(this.TB_ChannelState1);
      this.groupBox4.Controls.Add(this.TB_ChannelEvent1);
      this.groupBox4.Controls.Add(this.TB_ChannelState11);
      this.groupBox4.Controls.Add(this.TB_ChannelEvent11);
      this.groupBox4.Controls.Add(this.TB_ChannelState7);
      this.groupBox4.Controls.Add(this.TB_ChannelEvent7);
      this.groupBox4.Controls.Add(this.TB_ChannelState2);
      this.groupBox4.Controls.Add(this.TB_ChannelEvent2);
      this.groupBox4.Controls.Add(this.TB_ChannelState12);
      this.groupBox4.Controls.Add(this.TB_ChannelEvent12);
      this.groupBox4.Controls.Add(this.TB_ChannelState8);
      this.groupBox4.Controls.Add(this.TB_ChannelEvent8);
      this.groupBox4.Controls.Add(this.TB_ChannelState3);
      this.groupBox4.Controls.Add(this.TB_ChannelEvent3);
      this.groupBox4.Controls.Add(this.TB_ChannelState13);
      this.groupBox4.Controls.Add(this.TB_ChannelEvent13);
      this.groupBox4.Controls.Add(this.TB_ChannelState9);
      this.groupBox4.Controls.Add(this.TB_ChannelEvent9);
      this.groupBox4.Controls.Add(this.TB_ChannelState4);
      this.groupBox4.Controls.Add(this.TB_ChannelEvent4);
      this.groupBox4.Controls.Add(this.TB_Low);
      this.groupBox4.Controls.Add(this.TB_Event);
      this.groupBox4.Controls.Add(this.TB_High);
      this.groupBox4.Controls.Add(this.TB_ChannelState15);
      this.groupBox4.Controls.Add(this.TB_ChannelState14);
      this.groupBox4.Controls.Add(this.TB_ChannelEvent15);
      this.groupBox4.Controls.Add(this.TB_ChannelState0);
      this.groupBox4.Controls.Add(this.TB_ChannelEvent14);
      this.groupBox4.Controls.Add(this.TB_ChannelState10);
      this.groupBox4.Controls.Add(this.TB_ChannelEvent0);
      this.groupBox4.Controls.Add(this.TB_ChannelState5);
      this.groupBox4.Controls.Add(this.TB_ChannelEvent10);
      this.groupBox4.Controls.Add(this.TB_ChannelEvent5);
      this.groupBox4.Controls.Add(this.TB_NotUsed);
      this.groupBox4.Controls.Add(this.label16);
      this.groupBox4.Controls.Add(this.label11);
      this.groupBox4.Controls.Add(this.label15);
      this.groupBox4.Controls.Add(this.label9);
      this.groupBox4.Controls.Add(this.label14);
      this.groupBox4.Controls.Add(this.label8);
      this.groupBox4.Controls.Add(this.label12);
      this.groupBox4.Controls.Add(this.label7);
      this.groupBox4.ForeColor = System.Drawing.Color.Blue;
      this.groupBox4.Location = new System.Drawing.Point(9, 502);
      this.groupBox4.Name = "groupBox4";
      this.groupBox4.Size = new System.Drawing.Size(986, 290);
      this.groupBox4.TabIndex = 10;
      this.groupBox4.TabStop = false;
      this.groupBox4.Text = "Digital input event status";
      // 
      // TB_EventHistoric
      // 
      this.TB_EventHistoric.Font = new System.Drawing.Font("Courier New", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_EventHistoric.Location = new System.Drawing.Point(11, 139);
      this.TB_EventHistoric.Multiline = true;
      this.TB_EventHistoric.Name = "TB_EventHistoric";
      this.TB_EventHistoric.ReadOnly = true;
      this.TB_EventHistoric.ScrollBars = System.Windows.Forms.ScrollBars.Both;
      this.TB_EventHistoric.Size = new System.Drawing.Size(957, 136);
      this.TB_EventHistoric.TabIndex = 141;
      // 
      // label2
      // 
      this.label2.Location = new System.Drawing.Point(346, 16);
      this.label2.Name = "label2";
      this.label2.Size = new System.Drawing.Size(98, 13);
      this.label2.TabIndex = 4;
      this.label2.Text = "Number of events:";
      // 
      // label6
      // 
      this.label6.AutoSize = true;
      this.label6.ForeColor = System.Drawing.Color.Black;
      this.label6.Location = new System.Drawing.Point(53, 91);
      this.label6.Name = "label6";
      this.label6.Size = new System.Drawing.Size(175, 13);
      this.label6.TabIndex = 1;
      this.label6.Text = "Input have not generated the event";
      // 
      // label5
      // 
      this.label5.AutoSize = true;
      this.label5.ForeColor = System.Drawing.Color.Black;
      this.label5.Location = new System.Drawing.Point(53, 71);
      this.label5.Name = "label5";
      this.label5.Size = new System.Drawing.Size(157, 13);
      this.label5.TabIndex = 1;
      this.label5.Text = "Input have generated the event";
      // 
      // label4
      // 
      this.label4.AutoSize = true;
      this.label4.ForeColor = System.Drawing.Color.Black;
      this.label4.Location = new System.Drawing.Point(53, 54);
      this.label4.Name = "label4";
      this.label4.Size = new System.Drawing.Size(64, 13);
      this.label4.TabIndex = 1;
      this.label4.Text = "Input is high";
      // 
      // label17
      // 
      this.label17.AutoSize = true;
      this.label17.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.label17.ForeColor = System.Drawing.Color.Blue;
      this.label17.Location = new System.Drawing.Point(6, 123);
      this.label17.Name = "label17";
      this.label17.Size = new System.Drawing.Size(74, 13);
      this.label17.TabIndex = 1;
      this.label17.Text = "Event historic:";
      // 
      // label13
      // 
      this.label13.AutoSize = true;
      this.label13.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.label13.ForeColor = System.Drawing.Color.Blue;
      this.label13.Location = new System.Drawing.Point(345, 84);
      this.label13.Name = "label13";
      this.label13.Size = new System.Drawing.Size(155, 13);
      this.label13.TabIndex = 1;
      this.label13.Text = "Last latched digital inputs state:";
      // 
      // L_EventCounter
      // 
      this.L_EventCounter.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.L_EventCounter.ForeColor = System.Drawing.Color.Green;
      this.L_EventCounter.Location = new System.Drawing.Point(450, 16);
      this.L_EventCounter.Name = "L_EventCounter";
      this.L_EventCounter.Size = new System.Drawing.Size(208, 13);
      this.L_EventCounter.TabIndex = 1;
      // 
      // L_TimeStamp
      // 
      this.L_TimeStamp.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.L_TimeStamp.ForeColor = System.Drawing.Color.Green;
      this.L_TimeStamp.Location = new System.Drawing.Point(450, 35);
      this.L_TimeStamp.Name = "L_TimeStamp";
      this.L_TimeStamp.Size = new System.Drawing.Size(208, 13);
      this.L_TimeStamp.TabIndex = 1;
      // 
      // label10
      // 
      this.label10.AutoSize = true;
      this.label10.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.label10.ForeColor = System.Drawing.Color.Blue;
      this.label10.Location = new System.Drawing.Point(345, 35);
      this.label10.Name = "label10";
      this.label10.Size = new System.Drawing.Size(95, 13);
      this.label10.TabIndex = 1;
      this.label10.Text = "Last event source:";
      // 
      // label3
      // 
      this.label3.AutoSize = true;
      this.label3.ForeColor = System.Drawing.Color.Black;
      this.label3.Location = new System.Drawing.Point(53, 37);
      this.label3.Name = "label3";
      this.label3.Size = new System.Drawing.Size(60, 13);
      this.label3.TabIndex = 1;
      this.label3.Text = "Input is low";
      // 
      // TB_ChannelState6
      // 
      this.TB_ChannelState6.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelState6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelState6.Enabled = false;
      this.TB_ChannelState6.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelState6.Location = new System.Drawing.Point(514, 117);
      this.TB_ChannelState6.Name = "TB_ChannelState6";
      this.TB_ChannelState6.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelState6.TabIndex = 0;
      // 
      // TB_ChannelEvent6
      // 
      this.TB_ChannelEvent6.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelEvent6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelEvent6.Enabled = false;
      this.TB_ChannelEvent6.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelEvent6.Location = new System.Drawing.Point(514, 67);
      this.TB_ChannelEvent6.Name = "TB_ChannelEvent6";
      this.TB_ChannelEvent6.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelEvent6.TabIndex = 0;
      // 
      // TB_ChannelState1
      // 
      this.TB_ChannelState1.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelState1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelState1.Enabled = false;
      this.TB_ChannelState1.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelState1.Location = new System.Drawing.Point(599, 117);
      this.TB_ChannelState1.Name = "TB_ChannelState1";
      this.TB_ChannelState1.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelState1.TabIndex = 0;
      // 
      // TB_ChannelEvent1
      // 
      this.TB_ChannelEvent1.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelEvent1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelEvent1.Enabled = false;
      this.TB_ChannelEvent1.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelEvent1.Location = new System.Drawing.Point(599, 67);
      this.TB_ChannelEvent1.Name = "TB_ChannelEvent1";
      this.TB_ChannelEvent1.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelEvent1.TabIndex = 0;
      // 
      // TB_ChannelState11
      // 
      this.TB_ChannelState11.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelState11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelState11.Enabled = false;
      this.TB_ChannelState11.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelState11.Location = new System.Drawing.Point(416, 117);
      this.TB_ChannelState11.Name = "TB_ChannelState11";
      this.TB_ChannelState11.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelState11.TabIndex = 0;
      // 
      // TB_ChannelEvent11
      // 
      this.TB_ChannelEvent11.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelEvent11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelEvent11.Enabled = false;
      this.TB_ChannelEvent11.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelEvent11.Location = new System.Drawing.Point(416, 67);
      this.TB_ChannelEvent11.Name = "TB_ChannelEvent11";
      this.TB_ChannelEvent11.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelEvent11.TabIndex = 0;
      // 
      // TB_ChannelState7
      // 
      this.TB_ChannelState7.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelState7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelState7.Enabled = false;
      this.TB_ChannelState7.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelState7.Location = new System.Drawing.Point(497, 117);
      this.TB_ChannelState7.Name = "TB_ChannelState7";
      this.TB_ChannelState7.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelState7.TabIndex = 0;
      // 
      // TB_ChannelEvent7
      // 
      this.TB_ChannelEvent7.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelEvent7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelEvent7.Enabled = false;
      this.TB_ChannelEvent7.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelEvent7.Location = new System.Drawing.Point(497, 67);
      this.TB_ChannelEvent7.Name = "TB_ChannelEvent7";
      this.TB_ChannelEvent7.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelEvent7.TabIndex = 0;
      // 
      // TB_ChannelState2
      // 
      this.TB_ChannelState2.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelState2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelState2.Enabled = false;
      this.TB_ChannelState2.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelState2.Location = new System.Drawing.Point(582, 117);
      this.TB_ChannelState2.Name = "TB_ChannelState2";
      this.TB_ChannelState2.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelState2.TabIndex = 0;
      // 
      // TB_ChannelEvent2
      // 
      this.TB_ChannelEvent2.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelEvent2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelEvent2.Enabled = false;
      this.TB_ChannelEvent2.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelEvent2.Location = new System.Drawing.Point(582, 67);
      this.TB_ChannelEvent2.Name = "TB_ChannelEvent2";
      this.TB_ChannelEvent2.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelEvent2.TabIndex = 0;
      // 
      // TB_ChannelState12
      // 
      this.TB_ChannelState12.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelState12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelState12.Enabled = false;
      this.TB_ChannelState12.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelState12.Location = new System.Drawing.Point(399, 117);
      this.TB_ChannelState12.Name = "TB_ChannelState12";
      this.TB_ChannelState12.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelState12.TabIndex = 0;
      // 
      // TB_ChannelEvent12
      // 
      this.TB_ChannelEvent12.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelEvent12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelEvent12.Enabled = false;
      this.TB_ChannelEvent12.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelEvent12.Location = new System.Drawing.Point(399, 67);
      this.TB_ChannelEvent12.Name = "TB_ChannelEvent12";
      this.TB_ChannelEvent12.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelEvent12.TabIndex = 0;
      // 
      // TB_ChannelState8
      // 
      this.TB_ChannelState8.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelState8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelState8.Enabled = false;
      this.TB_ChannelState8.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelState8.Location = new System.Drawing.Point(467, 117);
      this.TB_ChannelState8.Name = "TB_ChannelState8";
      this.TB_ChannelState8.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelState8.TabIndex = 0;
      // 
      // TB_ChannelEvent8
      // 
      this.TB_ChannelEvent8.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelEvent8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelEvent8.Enabled = false;
      this.TB_ChannelEvent8.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelEvent8.Location = new System.Drawing.Point(467, 67);
      this.TB_ChannelEvent8.Name = "TB_ChannelEvent8";
      this.TB_ChannelEvent8.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelEvent8.TabIndex = 0;
      // 
      // TB_ChannelState3
      // 
      this.TB_ChannelState3.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelState3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelState3.Enabled = false;
      this.TB_ChannelState3.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelState3.Location = new System.Drawing.Point(565, 117);
      this.TB_ChannelState3.Name = "TB_ChannelState3";
      this.TB_ChannelState3.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelState3.TabIndex = 0;
      // 
      // TB_ChannelEvent3
      // 
      this.TB_ChannelEvent3.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelEvent3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelEvent3.Enabled = false;
      this.TB_ChannelEvent3.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelEvent3.Location = new System.Drawing.Point(565, 67);
      this.TB_ChannelEvent3.Name = "TB_ChannelEvent3";
      this.TB_ChannelEvent3.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelEvent3.TabIndex = 0;
      // 
      // TB_ChannelState13
      // 
      this.TB_ChannelState13.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelState13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelState13.Enabled = false;
      this.TB_ChannelState13.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelState13.Location = new System.Drawing.Point(382, 117);
      this.TB_ChannelState13.Name = "TB_ChannelState13";
      this.TB_ChannelState13.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelState13.TabIndex = 0;
      // 
      // TB_ChannelEvent13
      // 
      this.TB_ChannelEvent13.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelEvent13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelEvent13.Enabled = false;
      this.TB_ChannelEvent13.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelEvent13.Location = new System.Drawing.Point(382, 67);
      this.TB_ChannelEvent13.Name = "TB_ChannelEvent13";
      this.TB_ChannelEvent13.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelEvent13.TabIndex = 0;
      // 
      // TB_ChannelState9
      // 
      this.TB_ChannelState9.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelState9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelState9.Enabled = false;
      this.TB_ChannelState9.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelState9.Location = new System.Drawing.Point(450, 117);
      this.TB_ChannelState9.Name = "TB_ChannelState9";
      this.TB_ChannelState9.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelState9.TabIndex = 0;
      // 
      // TB_ChannelEvent9
      // 
      this.TB_ChannelEvent9.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelEvent9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelEvent9.Enabled = false;
      this.TB_ChannelEvent9.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelEvent9.Location = new System.Drawing.Point(450, 67);
      this.TB_ChannelEvent9.Name = "TB_ChannelEvent9";
      this.TB_ChannelEvent9.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelEvent9.TabIndex = 0;
      // 
      // TB_ChannelState4
      // 
      this.TB_ChannelState4.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelState4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelState4.Enabled = false;
      this.TB_ChannelState4.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelState4.Location = new System.Drawing.Point(548, 117);
      this.TB_ChannelState4.Name = "TB_ChannelState4";
      this.TB_ChannelState4.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelState4.TabIndex = 0;
      // 
      // TB_ChannelEvent4
      // 
      this.TB_ChannelEvent4.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelEvent4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelEvent4.Enabled = false;
      this.TB_ChannelEvent4.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelEvent4.Location = new System.Drawing.Point(548, 67);
      this.TB_ChannelEvent4.Name = "TB_ChannelEvent4";
      this.TB_ChannelEvent4.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelEvent4.TabIndex = 0;
      // 
      // TB_Low
      // 
      this.TB_Low.BackColor = System.Drawing.Color.Lime;
      this.TB_Low.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_Low.Enabled = false;
      this.TB_Low.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_Low.Location = new System.Drawing.Point(36, 39);
      this.TB_Low.Name = "TB_Low";
      this.TB_Low.Size = new System.Drawing.Size(11, 11);
      this.TB_Low.TabIndex = 0;
      // 
      // TB_Event
      // 
      this.TB_Event.BackColor = System.Drawing.Color.Blue;
      this.TB_Event.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_Event.Enabled = false;
      this.TB_Event.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_Event.Location = new System.Drawing.Point(36, 73);
      this.TB_Event.Name = "TB_Event";
      this.TB_Event.Size = new System.Drawing.Size(11, 11);
      this.TB_Event.TabIndex = 0;
      // 
      // TB_High
      // 
      this.TB_High.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(128)), ((System.Byte)(0)));
      this.TB_High.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_High.Enabled = false;
      this.TB_High.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_High.Location = new System.Drawing.Point(36, 56);
      this.TB_High.Name = "TB_High";
      this.TB_High.Size = new System.Drawing.Size(11, 11);
      this.TB_High.TabIndex = 0;
      // 
      // TB_ChannelState15
      // 
      this.TB_ChannelState15.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelState15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelState15.Enabled = false;
      this.TB_ChannelState15.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelState15.Location = new System.Drawing.Point(348, 117);
      this.TB_ChannelState15.Name = "TB_ChannelState15";
      this.TB_ChannelState15.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelState15.TabIndex = 0;
      // 
      // TB_ChannelState14
      // 
      this.TB_ChannelState14.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelState14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelState14.Enabled = false;
      this.TB_ChannelState14.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelState14.Location = new System.Drawing.Point(365, 117);
      this.TB_ChannelState14.Name = "TB_ChannelState14";
      this.TB_ChannelState14.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelState14.TabIndex = 0;
      // 
      // TB_ChannelEvent15
      // 
      this.TB_ChannelEvent15.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelEvent15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelEvent15.Enabled = false;
      this.TB_ChannelEvent15.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelEvent15.Location = new System.Drawing.Point(348, 67);
      this.TB_ChannelEvent15.Name = "TB_ChannelEvent15";
      this.TB_ChannelEvent15.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelEvent15.TabIndex = 0;
      // 
      // TB_ChannelState0
      // 
      this.TB_ChannelState0.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelState0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelState0.Enabled = false;
      this.TB_ChannelState0.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelState0.Location = new System.Drawing.Point(616, 117);
      this.TB_ChannelState0.Name = "TB_ChannelState0";
      this.TB_ChannelState0.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelState0.TabIndex = 0;
      // 
      // TB_ChannelEvent14
      // 
      this.TB_ChannelEvent14.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelEvent14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelEvent14.Enabled = false;
      this.TB_ChannelEvent14.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelEvent14.Location = new System.Drawing.Point(365, 67);
      this.TB_ChannelEvent14.Name = "TB_ChannelEvent14";
      this.TB_ChannelEvent14.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelEvent14.TabIndex = 0;
      // 
      // TB_ChannelState10
      // 
      this.TB_ChannelState10.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelState10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelState10.Enabled = false;
      this.TB_ChannelState10.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelState10.Location = new System.Drawing.Point(433, 117);
      this.TB_ChannelState10.Name = "TB_ChannelState10";
      this.TB_ChannelState10.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelState10.TabIndex = 0;
      // 
      // TB_ChannelEvent0
      // 
      this.TB_ChannelEvent0.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelEvent0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelEvent0.Enabled = false;
      this.TB_ChannelEvent0.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelEvent0.Location = new System.Drawing.Point(616, 67);
      this.TB_ChannelEvent0.Name = "TB_ChannelEvent0";
      this.TB_ChannelEvent0.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelEvent0.TabIndex = 0;
      // 
      // TB_ChannelState5
      // 
      this.TB_ChannelState5.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelState5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelState5.Enabled = false;
      this.TB_ChannelState5.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelState5.Location = new System.Drawing.Point(531, 117);
      this.TB_ChannelState5.Name = "TB_ChannelState5";
      this.TB_ChannelState5.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelState5.TabIndex = 0;
      // 
      // TB_ChannelEvent10
      // 
      this.TB_ChannelEvent10.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelEvent10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelEvent10.Enabled = false;
      this.TB_ChannelEvent10.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelEvent10.Location = new System.Drawing.Point(433, 67);
      this.TB_ChannelEvent10.Name = "TB_ChannelEvent10";
      this.TB_ChannelEvent10.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelEvent10.TabIndex = 0;
      // 
      // TB_ChannelEvent5
      // 
      this.TB_ChannelEvent5.BackColor = System.Drawing.Color.Gray;
      this.TB_ChannelEvent5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_ChannelEvent5.Enabled = false;
      this.TB_ChannelEvent5.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_ChannelEvent5.Location = new System.Drawing.Point(531, 67);
      this.TB_ChannelEvent5.Name = "TB_ChannelEvent5";
      this.TB_ChannelEvent5.Size = new System.Drawing.Size(11, 11);
      this.TB_ChannelEvent5.TabIndex = 0;
      // 
      // TB_NotUsed
      // 
      this.TB_NotUsed.BackColor = System.Drawing.Color.Gray;
      this.TB_NotUsed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.TB_NotUsed.Enabled = false;
      this.TB_NotUsed.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.TB_NotUsed.Location = new System.Drawing.Point(35, 91);
      this.TB_NotUsed.Name = "TB_NotUsed";
      this.TB_NotUsed.Size = new System.Drawing.Size(11, 11);
      this.TB_NotUsed.TabIndex = 0;
      // 
      // label16
      // 
      this.label16.AutoSize = true;
      this.label16.ForeColor = System.Drawing.Color.Black;
      this.label16.Location = new System.Drawing.Point(495, 101);
      this.label16.Name = "label16";
      this.label16.Size = new System.Drawing.Size(13, 13);
      this.label16.TabIndex = 1;
      this.label16.Text = "7";
      // 
      // label11
      // 
      this.label11.AutoSize = true;
      this.label11.ForeColor = System.Drawing.Color.Black;
      this.label11.Location = new System.Drawing.Point(495, 51);
      this.label11.Name = "label11";
      this.label11.Size = new System.Drawing.Size(13, 13);
      this.label11.TabIndex = 1;
      this.label11.Text = "7";
      // 
      // label15
      // 
      this.label15.AutoSize = true;
      this.label15.ForeColor = System.Drawing.Color.Black;
      this.label15.Location = new System.Drawing.Point(465, 101);
      this.label15.Name = "label15";
      this.label15.Size = new System.Drawing.Size(13, 13);
      this.label15.TabIndex = 1;
      this.label15.Text = "8";
      // 
      // label9
      // 
      this.label9.AutoSize = true;
      this.label9.ForeColor = System.Drawing.Color.Black;
      this.label9.Location = new System.Drawing.Point(465, 51);
      this.label9.Name = "label9";
      this.label9.Size = new System.Drawing.Size(13, 13);
      this.label9.TabIndex = 1;
      this.label9.Text = "8";
      // 
      // label14
      // 
      this.label14.AutoSize = true;
      this.label14.ForeColor = System.Drawing.Color.Black;
      this.label14.Location = new System.Drawing.Point(614, 101);
      this.label14.Name = "label14";
      this.label14.Size = new System.Drawing.Size(13, 13);
      this.label14.TabIndex = 1;
      this.label14.Text = "0";
      // 
      // label8
      // 
      this.label8.AutoSize = true;
      this.label8.ForeColor = System.Drawing.Color.Black;
      this.label8.Location = new System.Drawing.Point(614, 51);
      this.label8.Name = "label8";
      this.label8.Size = new System.Drawing.Size(13, 13);
      this.label8.TabIndex = 1;
      this.label8.Text = "0";
      // 
      // label12
      // 
      this.label12.AutoSize = true;
      this.label12.ForeColor = System.Drawing.Color.Black;
      this.label12.Location = new System.Drawing.Point(345, 101);
      this.label12.Name = "label12";
      this.label12.Size = new System.Drawing.Size(19, 13);
      this.label12.TabIndex = 1;
      this.label12.Text = "15";
      // 
      // label7
      // 
      this.label7.AutoSize = true;
      this.label7.ForeColor = System.Drawing.Color.Black;
      this.label7.Location = new System.Drawing.Point(345, 51);
      this.label7.Name = "label7";
      this.label7.Size = new System.Drawing.Size(19, 13);
      this.label7.TabIndex = 1;
      this.label7.Text = "15";
      // 
      // B_Connection
      // 
      this.B_Connection.ForeColor = System.Drawing.Color.Black;
      this.B_Connection.Location = new System.Drawing.Point(721, 19);
      this.B_Connection.Name = "B_Connection";
      this.B_Connection.Size = new System.Drawing.Size(247, 31);
      this.B_Connection.TabIndex = 4;
      this.B_Connection.Text = "&Module connection";
      this.B_Connection.UseVisualStyleBackColor = true;
      this.B_Connection.Click += new System.EventHandler(this.B_Connection_Click);
      // 
      // groupBox1
      // 
      this.groupBox1.Controls.Add(this.l_ModuleInfo);
      this.groupBox1.Controls.Add(this.B_Connection);
      this.groupBox1.Controls.Add(this.label22);
      this.groupBox1.Controls.Add(this.label21);
      this.groupBox1.Controls.Add(this.label20);
      this.groupBox1.Controls.Add(this.TB_IPAddress_3);
      this.groupBox1.Controls.Add(this.TB_IPAddress_2);
      this.groupBox1.Controls.Add(this.TB_IPAddress_1);
      this.groupBox1.Controls.Add(this.TB_IPAddress_0);
      this.groupBox1.Controls.Add(this.label19);
      this.groupBox1.ForeColor = System.Drawing.Color.Blue;
      this.groupBox1.Location = new System.Drawing.Point(9, 120);
      this.groupBox1.Name = "groupBox1";
      this.groupBox1.Size = new System.Drawing.Size(986, 77);
      this.groupBox1.TabIndex = 21;
      this.groupBox1.TabStop = false;
      this.groupBox1.Text = "Module selection";
      // 
      // l_ModuleInfo
      // 
      this.l_ModuleInfo.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
      this.l_ModuleInfo.ForeColor = System.Drawing.Color.Green;
      this.l_ModuleInfo.Location = new System.Drawing.Point(10, 48);
      this.l_ModuleInfo.Name = "l_ModuleInfo";
      this.l_ModuleInfo.Size = new System.Drawing.Size(653, 21);
      this.l_ModuleInfo.TabIndex = 21;
      // 
      // DisplayTimer
      // 
      this.DisplayTimer.Interval = 1;
      this.DisplayTimer.Tick += new System.EventHandler(this.DisplayTimer_Tick);
      // 
      // OPF_SelectFile
      // 
      this.OPF_SelectFile.FileName = "openFileDialog1";
      // 
      // IOEvent
      // 
      this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
      this.ClientSize = new System.Drawing.Size(1007, 801);
      this.Controls.Add(this.groupBox1);
      this.Controls.Add(this.groupBox3);
      this.Controls.Add(this.GB_EventConfiguration);
      this.Controls.Add(this.groupBox4);
      this.Controls.Add(this.groupBox2);
      this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
      this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
      this.Name = "IOEvent";
      this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
      this.Text = "C# DigitalIO I/O Event sample";
      this.Load += new System.EventHandler(this.IOEvent_Load);
      this.Closed += new System.EventHandler(this.IOEvent_Closed);
      this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.IOEvent_FormClosing);
      this.groupBox2.ResumeLayout(false);
      this.groupBox3.ResumeLayout(false);
      this.GB_EventConfiguration.ResumeLayout(false);
      this.GB_EventConfiguration.PerformLayout();
      this.groupBox4.ResumeLayout(false);
      this.groupBox4.PerformLayout();
      this.groupBox1.ResumeLayout(false);
      this.groupBox1.PerformLayout();
      this.ResumeLayout(false);

    }

    /// <summary>
    /// The main entry point for the application.
    /// </summary>
    [STAThread]
    static void Main()
    {
      Application.Run(new IOEvent());
    }

    /// <summary>
    /// Per-channel lookup tables whose index is the channel number 0..15. IOEvent_Load fills them,
    /// and they hold nulls before that, so anything that indexes them must run after the form has
    /// loaded.
    /// </summary>
    TextBox[] TB_ChannelEvent = new TextBox[16];
    TextBox[] TB_ChannelState = new TextBox[16];
    ComboBox[] CB_ConfigChannel = new ComboBox[16];
    private System.Windows.Forms.Label label17;

    /// <summary>
    /// Both proxies get the same URL in B_Connection_Click, and the 2000 ms timeout is set in
    /// IOEvent_Load.
    /// </summary>
    MXCommon_WebReference.MXCommon MSXECommon;
    MSXE1516_WebReference.MSXE1516 MSXE1516;
    /// <summary>
    /// SocketClient and Client are only set between a start that reaches the socket step and the
    /// next B_StopEvent_Click; null means no event stream is open.
    /// </summary>
    Socket SocketClient;
    ZenlaRix.AsyncClientStream Client;
    /// <summary>
    /// The reader thread, waited for by B_StopEvent_Click before the client, the socket and the
    /// log file go.
    /// </summary>
    Thread MyThread;
    /// <summary>
    /// Hand-off fields written by the reader thread and read by DisplayTimer_Tick on the form's
    /// thread. DisplayText accumulates every event line since the last start or connection.
    /// </summary>
    string DisplayText;
    string DisplayTimeStamp;
    string DisplayEventCounter;
    /// <summary>
    /// Last decoded source mask and input state; vConvertEventInfos looks only at bits 0..15.
    /// </summary>
    ulong DisplayEventMask;
    ulong DisplayEventState;
    /// <summary>
    /// 0 or 1, fixed at start from RB_TimeStampUsed. It sets both the frame size given to Client
    /// and the offset where the reader finds the mask and the state.
    /// </summary>
    int TimeStamp;
    /// <summary>
    /// Log writer, open from a start with CB_SaveInFile checked until B_StopEvent_Click closes it.
    /// </summary>
    System.IO.StreamWriter sw_File;

    /// <summary>
    /// Reads the IOEventConfig section into the controls. Any exception shows a warning and then
    /// calls Application.Exit. For example, url "10.0.0" fills three address boxes and throws at
    /// the fourth, so the application exits with partly loaded values.
    /// </summary>
    void LoadInitialisation(string FileName)
    {
      IniFile IniFile = new IniFile(FileName);
      string url;
      string WantTimeStamp;
      string SaveInFile;
      string SaveFilename;
      string[] IpString = { "", "", "", "" };
      int[] ConfigChannel = new int[16];
      int i = 0;

      try
      {
        url = IniFile.IniReadValue("IOEventConfig", "url").Trim();
        for (i = 0; i < 16; i++)
        {
          ConfigChannel[i] = Convert.ToInt32(IniFile.IniReadValue("IOEventConfig", "ConfigChannel" + i.ToString()));
          // Codes above 3 fall back to 0 ("Not used"), because each combo box has exactly four
          // entries, indices 0..3.
          if (ConfigChannel[i] > 3) ConfigChannel[i] = 0;
        }
        WantTimeStamp = IniFile.IniReadValue("IOEventConfig", "WantTimeStamp");
        SaveInFile = IniFile.IniReadValue("IOEventConfig", "WantSaveInFile");
        SaveFilename = IniFile.IniReadValue("IOEventConfig", "SaveFileName");

        // Needs at least four dot-separated parts. Parts beyond the fourth are ignored, and each
        // part is copied as text without range checks; B_Connection_Click validates them later.
        IpString = url.Split('.');
        TB_IPAddress_0.Text = IpString[0];
        TB_IPAddress_1.Text = IpString[1];
        TB_IPAddress_2.Text = IpString[2];
        TB_IPAddress_3.Text = IpString[3];

        for (i = 0; i < 16; i++)
        {
          // Setting SelectedIndex raises SelectedIndexChanged, but its handler is empty, so
          // nothing else reacts.
          CB_ConfigChannel[i].SelectedIndex = ConfigChannel[i];
        }

        // Only the exact string "y" selects time stamps; "Y", "yes" or an empty value all select
        // not used. WantSaveInFile follows the same rule.
        if (WantTimeStamp == "y")
        {
          RB_TimeStampUsed.Checked = true;
        }
        else
        {
          RB_TimeStampNotUsed.Checked = true;
        }

        if (SaveInFile == "y")
        {
          CB_SaveInFile.Checked = true;
        }
        else
        {
          CB_SaveInFile.Checked = false;
        }

        TB_SaveFileName.Text = SaveFilename;
      }
      catch (Exception e_ini)
      {
        MessageBox.Show(FileName + " read INI Exception occur : " + e_ini.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
        // A bad file closes the whole application, whether it came from the command line,
        // default.ini or the Load button.
        Application.Exit();
      }
    }

    /// <summary>
    /// Writes the current control values under IOEventConfig. The url is joined from the four boxes
    /// as typed, with no validation.
    /// </summary>
    void SaveInitialisation(string FileName)
    {
      int i = 0;
      // The target starts as a copy of default.ini, overwriting any existing file. Only the
      // listed keys are then rewritten, so any other content of default.ini carries over.
      System.IO.File.Copy("default.ini", FileName, true);
      IniFile IniFile = new IniFile(FileName);

      try
      {
        IniFile.IniWriteValue("IOEventConfig", "url", TB_IPAddress_0.Text + "." + TB_IPAddress_1.Text + "." + TB_IPAddress_2.Text + "." + TB_IPAddress_3.Text);
        for (i = 0; i < 16; i++)
        {
          // SelectedIndex 0..3, the same codes LoadInitialisation accepts.
          IniFile.IniWriteValue("IOEventConfig", "ConfigChannel" + i.ToString(), CB_ConfigChannel[i].SelectedIndex.ToString());
        }
        if (RB_TimeStampUsed.Checked == true)
        {
          IniFile.IniWriteValue("IOEventConfig", "WantTimeStamp", "y");
        }
        else
        {
          IniFile.IniWriteValue("IOEventConfig", "WantTimeStamp", "n");
        }
        if (CB_SaveInFile.Checked == true)
        {
          IniFile.IniWriteValue("IOEventConfig", "WantSaveInFile", "y");
        }
        else
        {
          IniFile.IniWriteValue("IOEventConfig", "WantSaveInFile", "n");
        }
        IniFile.IniWriteValue("IOEventConfig", "SaveFileName", TB_SaveFileName.Text); 
      }
      catch (Exception e_ini)
      {
        MessageBox.Show(FileName + " read INI Exception occur : " + e_ini.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
      }
    }

    /// <summary>
    /// Writes the same keys as SaveInitialisation and the filter time in use, with explanatory "#"
    /// lines, into the open log file. sw_File must already be open.
    /// </summary>
    void SaveInitialisationInTextFile()
    {
      int i = 0;
      // Mirrors the INI keys at the head of the log, so the log records the settings that produced
      // its events.
      sw_File.WriteLine("[IOEventConfig]");
      sw_File.WriteLine("url =" + TB_IPAddress_0.Text + "." + TB_IPAddress_1.Text + "." + TB_IPAddress_2.Text + "." + TB_IPAddress_3.Text);
      sw_File.WriteLine("# (0:not used, 1: event react on falling edge, 2: event react on rising edge, 3: event react on both edge)");
      for (i = 0; i < 16; i++)
      {
        sw_File.WriteLine("ConfigChannel" + i.ToString() + "=" + CB_ConfigChannel[i].SelectedIndex.ToString());
      }
      sw_File.WriteLine("# Defined if want to receive the time stamp information by an event (n:no, y:yes)");
      if (RB_TimeStampUsed.Checked == true)
      {
        sw_File.WriteLine("WantTimeStamp = y");
      }
      else
      {
        sw_File.WriteLine("WantTimeStamp = n");
      }
      sw_File.WriteLine("# Filter time for the digital input (0 to 65535) in us, 0 for disabled");
      // Called only after B_StartEvent_Click has parsed the filter time, so this text is a value
      // in 0..65535.
      sw_File.WriteLine("FilterTime = " + TB_FilterTime.Text);
      if (CB_SaveInFile.Checked == true)
      {
        sw_File.WriteLine("WantSaveInFile = y");
      }
      else
      {
        sw_File.WriteLine("WantSaveInFile = n");
      }
      sw_File.WriteLine("SaveFileName = " + TB_SaveFileName.Text); 
    }

    /// <summary>
    /// Creates the proxies, captures the legend colours and fills the lookup arrays before any INI
    /// load. LoadInitialisation indexes CB_ConfigChannel, so the array assignments must come first.
    /// </summary>
    private void IOEvent_Load(object sender, System.EventArgs e)
    {

      // Create abjects
      MSXECommon = new MXCommon_WebReference.MXCommon();
      MSXE1516 = new MSXE1516_WebReference.MSXE1516();

      // Set timeout
      MSXECommon.Timeout = 2000;
      MSXE1516.Timeout = 2000;

      LowColor = TB_Low.BackColor;
      HighColor = TB_High.BackColor;
      EventColor = TB_Event.BackColor;
      NotUsedColor = TB_NotUsed.BackColor;

      CB_ConfigChannel[0] = CB_ConfigChannel0;
      CB_ConfigChannel[1] = CB_ConfigChannel1;
      CB_ConfigChannel[2] = CB_ConfigChannel2;
      CB_ConfigChannel[3] = CB_ConfigChannel3;
      CB_ConfigChannel[4] = CB_ConfigChannel4;
      CB_ConfigChannel[5] = CB_ConfigChannel5;
      CB_ConfigChannel[6] = CB_ConfigChannel6;
      CB_ConfigChannel[7] = CB_ConfigChannel7;
      CB_ConfigChannel[8] = CB_ConfigChannel8;
      CB_ConfigChannel[9] = CB_ConfigChannel9;
      CB_ConfigChannel[10] = CB_ConfigChannel10;
      CB_ConfigChannel[11] = CB_ConfigChannel11;
      CB_ConfigChannel[12] = CB_ConfigChannel12;
      CB_ConfigChannel[13] = CB_ConfigChannel13;
      CB_ConfigChannel[14] = CB_ConfigChannel14;
      CB_ConfigChannel[15] = CB_ConfigChannel15;

      // Every channel starts at "Not used", so SelectedIndex is never -1 when B_StartEvent_Click
      // casts it to a byte; an unchecked cast would give 255.
      for (int i = 0; i < 16; i++)
      {
        CB_ConfigChannel[i].SelectedIndex = 0;
      }

      TB_ChannelEvent[0] = TB_ChannelEvent0;
      TB_ChannelEvent[1] = TB_ChannelEvent1;
      TB_ChannelEvent[2] = TB_ChannelEvent2;
      TB_ChannelEvent[3] = TB_ChannelEvent3;
      TB_ChannelEvent[4] = TB_ChannelEvent4;
      TB_ChannelEvent[5] = TB_ChannelEvent5;
      TB_ChannelEvent[6] = TB_ChannelEvent6;
      TB_ChannelEvent[7] = TB_ChannelEvent7;
      TB_ChannelEvent[8] = TB_ChannelEvent8;
      TB_ChannelEvent[9] = TB_ChannelEvent9;
      TB_ChannelEvent[10] = TB_ChannelEvent10;
      TB_ChannelEvent[11] = TB_ChannelEvent11;
      TB_ChannelEvent[12] = TB_ChannelEvent12;
      TB_ChannelEvent[13] = TB_ChannelEvent13;
      TB_ChannelEvent[14] = TB_ChannelEvent14;
      TB_ChannelEvent[15] = TB_ChannelEvent15;

      TB_ChannelState[0] = TB_ChannelState0;
      TB_ChannelState[1] = TB_ChannelState1;
      TB_ChannelState[2] = TB_ChannelState2;
      TB_ChannelState[3] = TB_ChannelState3;
      TB_ChannelState[4] = TB_ChannelState4;
      TB_ChannelState[5] = TB_ChannelState5;
      TB_ChannelState[6] = TB_ChannelState6;
      TB_ChannelState[7] = TB_ChannelState7;
      TB_ChannelState[8] = TB_ChannelState8;
      TB_ChannelState[9] = TB_ChannelState9;
      TB_ChannelState[10] = TB_ChannelState10;
      TB_ChannelState[11] = TB_ChannelState11;
      TB_ChannelState[12] = TB_ChannelState12;
      TB_ChannelState[13] = TB_ChannelState13;
      TB_ChannelState[14] = TB_ChannelState14;
      TB_ChannelState[15] = TB_ChannelState15;

      // Exactly one command-line argument is taken as the INI path and loaded only if the file
      // exists. With no argument, default.ini is used if present. With two or more arguments, no
      // file is loaded.
      if (Environment.GetCommandLineArgs().Length == 2)
      {
        if (System.IO.File.Exists(Environment.GetCommandLineArgs()[1]) == true)
        {
          LoadInitialisation(Environment.GetCommandLineArgs()[1]);
        }
      }
      else
      {
        if (System.IO.File.Exists("default.ini") == true)
        {
          // Looked up relative to the working directory, the same default.ini that
          // SaveInitialisation copies.
          LoadInitialisation("default.ini");
        }
      }
    }

    private void IOEvent_FormClosing(object sender, FormClosingEventArgs e)
    {
      // Closing always runs the stop path, which joins any reader thread and disables the module's
      // event logic if it was enabled.
      B_StopEvent_Click(null, null);
    }

    private void IOEvent_Closed(object sender, System.EventArgs e)
    {
      // Dispose all other objects
      if (MSXE1516 != null) MSXE1516 = null;
      // Only the references are dropped here; GC.Collect then forces a collection.
      if (MSXECommon != null) MSXECommon = null;

      // Call garbage collector for all objects
      GC.Collect();
    }

    private void TB_IPAddress_0_Enter(object sender, System.EventArgs e)
    {
      // Selecting the whole octet on entry lets typing replace it instead of appending, which
      // matters with MaxLength 3.
      TB_IPAddress_0.SelectAll();
    }

    private void TB_IPAddress_1_Enter(object sender, System.EventArgs e)
    {
      TB_IPAddress_1.SelectAll();
    }

    private void TB_IPAddress_2_Enter(object sender, System.EventArgs e)
    {
      TB_IPAddress_2.SelectAll();
    }

    private void TB_IPAddress_3_Enter(object sender, System.EventArgs e)
    {
      TB_IPAddress_3.SelectAll();
    }

    /// <summary>
    /// Intentionally empty: the combo values are read on demand when starting or saving.
    /// </summary>
    private void CB_ConfigChannel_SelectedIndexChanged(object sender, System.EventArgs e)
    {

    }

    /// <summary>
    /// Treats ulTimeStampHigh as whole seconds since 1970-01-01 and splits ulTimeStampLow into
    /// thousands and remainder. For example, high 1 and low 1234 give 1970-01-01 00:00:01 in the
    /// current culture's format, followed by ".001.234". No time-zone conversion is applied.
    /// </summary>
    public string ConvertFromTime_T(ulong ulTimeStampHigh, ulong ulTimeStampLow)
    {
      ulong ulTimeStampMs = ulTimeStampLow / 1000;
      ulong ulTimeStampUs = ulTimeStampLow % 1000;

      System.DateTime reference = new System.DateTime(1970, 1, 1, 0, 0, 0, 0);
      // A second is 10,000,000 DateTime ticks; the product is computed in ulong and then cast to
      // long.
      long lTicks = reference.Ticks + (long)(ulTimeStampHigh * 10000000);

      System.DateTime eventTime = new System.DateTime(lTicks);

      return eventTime.ToString() + "." + ulTimeStampMs.ToString("D3") + "." + ulTimeStampUs.ToString("D3");
    }

    /// <summary>
    /// Walks from bit 15 down to bit 0, so both strings list Inp15 first, matching the column
    /// header written to the log file. For example, mask 0x0005 gives "0;" thirteen times followed
    /// by "1;0;1;". On the form's thread (DisplayTimer_Tick) it also recolours the indicator boxes
    /// for every channel; from the reader thread it only builds the strings.
    /// </summary>
    void vConvertEventInfos(ulong EventMask, ulong EventState, out string EventMaskStr, out string EventStateStr)
    {
      EventMaskStr = "";
      EventStateStr = "";
      for (int i = 15; i >= 0; i--)
      { 
        if (((EventMask>>i) & 1) == 1)
        {
          if (!InvokeRequired) TB_ChannelEvent[i].BackColor = EventColor;
          EventMaskStr = EventMaskStr + "1;";
        }
        else
        {
          if (!InvokeRequired) TB_ChannelEvent[i].BackColor = NotUsedColor;
          EventMaskStr = EventMaskStr + "0;";
        }
        if (((EventState >> i) & 1) == 1)
        {
          if (!InvokeRequired) TB_ChannelState[i].BackColor = HighColor;
          EventStateStr = EventStateStr + "1;";
        }
        else
        {
          if (!InvokeRequired) TB_ChannelState[i].BackColor = LowColor;
          EventStateStr = EventStateStr + "0;";
        }
      }
    }

    /// <summary>
    /// Stops any running event first, disables configuration and clears every display. Only then
    /// does it validate the four octets, and only a successful GetModuleType re-enables
    /// GB_EventConfiguration. Every failure leaves configuration disabled.
    /// </summary>
    private void B_Connection_Click(object sender, System.EventArgs e)
    {
      byte[] ModuleInfo = new Byte[200];
      ASCIIEncoding AE = new ASCIIEncoding();
      ulong IPPart;

      // Button connection is pressed, we stop eventual event
      B_StopEvent_Click(null, null);

      // we cannot do event configuration
      GB_EventConfiguration.Enabled = false;

      // Clear module information
      l_ModuleInfo.Text = "";
      // Clear event window
      TB_EventHistoric.Text = "";

      DisplayText = "";
      DisplayTimeStamp = "";
      DisplayEventCounter = "";
      L_TimeStamp.Text = "";
      L_EventCounter.Text = "";

      for (int i = 0; i < 16; i++)
      {
        TB_ChannelEvent[i].BackColor = NotUsedColor;
        TB_ChannelState[i].BackColor = NotUsedColor;
      }

      // IP address verification
      if (
        (TB_IPAddress_0.Text.ToString() == "") ||
         (TB_IPAddress_1.Text.ToString() == "") ||
         (TB_IPAddress_2.Text.ToString() == "") ||
         (TB_IPAddress_3.Text.ToString() == "")
        )
      {
        MessageBox.Show("The IP address you enter is not valid, please try again.", "IP address error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
        return;
      }
      else if ((UInt64.TryParse(TB_IPAddress_0.Text, System.Globalization.NumberStyles.None, null, out IPPart) && (IPPart < 256)))
      {
        if ((UInt64.TryParse(TB_IPAddress_1.Text, System.Globalization.NumberStyles.None, null, out IPPart) && (IPPart < 256)))
        {
          if ((UInt64.TryParse(TB_IPAddress_2.Text, System.Globalization.NumberStyles.None, null, out IPPart) && (IPPart < 256)))
          {
            if ((UInt64.TryParse(TB_IPAddress_3.Text, System.Globalization.NumberStyles.None, null, out IPPart) && (IPPart < 256)))
            {

              try
              {
                MSXECommon.Url = "http://" + TB_IPAddress_0.Text + "." + TB_IPAddress_1.Text + "." + TB_IPAddress_2.Text + "." + TB_IPAddress_3.Text + ":5555";
                MSXE1516.Url = MSXECommon.Url;
                // This call is the connection test. ModuleInfo is replaced by the reply, which is
                // shown as ASCII, and an exception here leaves configuration disabled.
                MSXECommon.GetModuleType(out ModuleInfo);
                l_ModuleInfo.Text = AE.GetString(ModuleInfo);

                GB_EventConfiguration.Enabled = true;

              }
              catch (Exception e_SOAP)
              {
                MessageBox.Show("SOAP connection exception occur : " + e_SOAP.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
              }
            }
            else
            {
              MessageBox.Show("The IP address (part 4) you enter is not valid, please try again.", "IP address error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
              return;
            }
          }
          else
          {
            MessageBox.Show("The IP address (part 3) you enter is not valid, please try again.", "IP address error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            return;
          }
        }
        else
        {
          MessageBox.Show("The IP address (part 2) you enter is not valid, please try again.", "IP address error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
          return;
        }
      }
      else
      {
        MessageBox.Show("The IP address (part 1) you enter is not valid, please try again.", "IP address error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
        return;
      }
    }

    /// <summary>
    /// Starts acquisition: it resets the display, validates the channels and filter time, and opens
    /// the log if asked. It then configures the module, opens the event stream and enables events.
    /// Any failure after validation ends in B_StopEvent_Click.
    /// </summary>
    private void B_StartEvent_Click(object sender, System.EventArgs e)
    {
      int      Status = 0;
      int      ErrCode = 0;
      byte[]   ConfigChannel = new Byte[16];
      bool     WantEvent = false;
      uint     FilterTime = 0;

      TB_EventHistoric.Text = "";

      DisplayText = "";
      DisplayTimeStamp = "";
      DisplayEventCounter = "";
      L_TimeStamp.Text = "";
      L_EventCounter.Text = "";

      for (int i = 0; i < 16; i++)
      {
        TB_ChannelEvent[i].BackColor = NotUsedColor;
        TB_ChannelState[i].BackColor = NotUsedColor;
      }

      // Time stamp info ?
      TimeStamp = Convert.ToInt32(RB_TimeStampUsed.Checked);

      for (int i = 0; i < 16; i++)
      {
        // The combo index 0..3 is sent directly as that channel's edge code.
        ConfigChannel[i] = (byte)CB_ConfigChannel[i].SelectedIndex;
        if (CB_ConfigChannel[i].SelectedIndex != 0) WantEvent = true;
      }

      if (WantEvent == false)
      {
        MessageBox.Show("You have not selected any channel for the event initialisation", "Event mask error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
        return;
      }

      // The default parse style allows surrounding whitespace; the accepted range is 0..65535.
      if (!UInt32.TryParse(TB_FilterTime.Text, out FilterTime) || (FilterTime > 65535))
      {
        MessageBox.Show("The filter time you enter is not valid, please try again.", "Filter time error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
        return;
      }

      if (CB_SaveInFile.Checked == true)
      {
        try
        {
          // append=false truncates an existing file. An empty name throws and is reported, and
          // nothing has been started yet.
          sw_File = new System.IO.StreamWriter(TB_SaveFileName.Text, false);
        }
        catch (Exception e_File)
        {
          // No file name chosen, or one that cannot be written: nothing has been started yet.
          MessageBox.Show("Log file exception occur : " + e_File.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
          return;
        }
        // Each line reaches the file at once, since the reader thread writes the lines while
        // running.
        sw_File.AutoFlush = true;
        sw_File.WriteLine("Module event initialisation :");
        SaveInitialisationInTextFile();
        sw_File.WriteLine("");
        // These two header lines match the reader's file lines: counter, time stamp, then sixteen
        // source bits and sixteen state bits, Inp15 first.
        sw_File.WriteLine("Event cpt  ;Date       Time            ;Event source    ;Input status");
        sw_File.WriteLine("           ;                           ;Inp15 ...   Inp0;Inp15 ...   Inp0");

      }

      try
      {
        // Init the port as inputs
        for (ulong Port = 0; ((Port < 8) && (Status == 0)); Port++)
        {
          // Sets ports 0..7 to mode 0. The loop condition stops at the first nonzero status, so
          // later ports are left untouched.
          Status = MSXE1516.DigitalIOInitPortConfiguration(Port, 0, out ErrCode);
          if (Status != 0)
          {
            MessageBox.Show("DigitalIOInitPortConfiguration Error : " + Status.ToString(), "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
          }
        }
      }
      catch (Exception e_DigitalIOInitPortConfiguration)
      {
        MessageBox.Show("DigitalIOInitPortConfiguration Exception occur : " + e_DigitalIOInitPortConfiguration.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
        // -1 marks an exception, so the later steps skip and the final teardown runs.
        Status = -1;
      }

      // Set filter time
      if (Status == 0)
      {
        try
        {
          Status = MSXE1516.DigitalIOSetInputFilterTime(FilterTime, 0, 0, out ErrCode);
          if (Status != 0)
          {
            MessageBox.Show("DigitalIOSetInputFilterTime Error : " + Status.ToString(), "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
          }
        }
        catch (Exception e_DigitalIOSetInputFilterTime)
        {
          MessageBox.Show("DigitalIOSetInputFilterTime Exception occur : " + e_DigitalIOSetInputFilterTime.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
          Status = -1;
        }
      }

      if (Status == 0)
      {
        Client = new ZenlaRix.AsyncClientStream();

        SocketClient = null;
        SocketClient = new Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp);
        // 1 MiB receive buffer for the event socket.
        SocketClient.ReceiveBufferSize = 1048576;  // SocketBufferSize
        try
        {
          SocketClient.Connect(TB_IPAddress_0.Text + "." + TB_IPAddress_1.Text + "." + TB_IPAddress_2.Text + "." + TB_IPAddress_3.Text, 8989);
        }
        catch (Exception e_Connect)
        {
          MessageBox.Show("Socket connection exception occur : " + e_Connect.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
          // The unconnected socket is not kept: the stop path shuts down a stored one. It still
          // closes the client and the log file.
          SocketClient.Close();
          SocketClient = null;
          B_StopEvent_Click(null, null);
          return;
        }

        // Frame layout per event: with TimeStamp 0 it is (2+0)*4 = 8 bytes (mask, state); with
        // TimeStamp 1 it is (2+2)*4 = 16 bytes (seconds, sub-second, mask, state).
        Client.SingleFramesSize = (2 + 2 * TimeStamp) * 4;
        Client.NbrOfFrames = 1;

        // Client and the reader thread are running before the module is told to enable events, so
        // frames that arrive right after enabling already have a reader.
        Client.Start(SocketClient);

        MyThread = new Thread(this.ClientThreadFct);
        MyThread.Priority = ThreadPriority.Lowest;
        MyThread.Start();

        try
        {
          // Sends the per-channel codes and the time stamp flag; the other arguments are passed as
          // zero.
          Status = MSXE1516.DigitalIOInitAndEnableEvent(0, ConfigChannel, (ulong)TimeStamp, 0, 0, 0, out ErrCode);
          if (Status != 0)
          {
            MessageBox.Show("DigitalIOInitAndEnableEvent Error : " + Status.ToString(), "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
          }
          else
          {
            // Only here does B_StopEvent become enabled. B_StopEvent_Click uses that flag to
            // decide whether to reset the module, so a start that fails earlier sends no reset
            // calls.
            DisplayTimer.Enabled = true;
            B_StopEvent.Enabled = true;
            B_StartEvent.Enabled = false;
            TB_FilterTime.Enabled = false;
            RB_TimeStampUsed.Enabled = false;
            RB_TimeStampNotUsed.Enabled = false;
            CB_SaveInFile.Enabled = false;
            B_SelectFile.Enabled = false;
            B_LoadInitialisation.Enabled = false;
            TB_SaveFileName.Enabled = false;
          }
        }
        catch (Exception e_DigitalIOInitAndEnableEvent)
        {
          MessageBox.Show("DigitalIOInitAndEnableEvent Exception occur : " + e_DigitalIOInitAndEnableEvent.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
          Status = -1;
        }
      }
      if (Status != 0)
      {
        // Tears down whatever was created: the Client and its thread, the socket and the log file.
        B_StopEvent_Click(null, null);
      }
    }

    /// <summary>
    /// Runs from the Stop button, from connection, from form closing and from start failures. Every
    /// step checks its own state, so it does nothing harmful when nothing is running.
    /// </summary>
    private void B_StopEvent_Click(object sender, System.EventArgs e)
    {
      int      Status = 0;
      int      ErrCode = 0;

      // With the timer off, the display freezes on its last values during teardown.
      DisplayTimer.Enabled = false;

      if (Client != null)
      {
        Client.Stoop();
        // The reader thread ends once ReadData returns null. It is waited for, so that it never
        // reads a cleared Client or writes to a closed log file.
        if (MyThread != null) MyThread.Join();
        Client = null;
      }

      if (SocketClient != null)
      {
        // The socket is closed only after the reader thread has been joined above.
        SocketClient.Shutdown(SocketShutdown.Both);
        SocketClient.Close();
        SocketClient = null;
        GC.Collect();
      }

      // B_StopEvent.Enabled is true only after a successful DigitalIOInitAndEnableEvent, so the
      // module is reset only when events were really enabled.
      if (B_StopEvent.Enabled == true)
      {
        try
        {
          // Resets the filter to 0 (disabled) before releasing the event logic. Each call reports
          // its own error and the next still runs.
          Status = MSXE1516.DigitalIOSetInputFilterTime(0, 0, 0, out ErrCode);
          if (Status != 0)
          {
            MessageBox.Show("DigitalIOSetInputFilterTime Error : " + Status.ToString(), "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
          }
        }
        catch (Exception e_DigitalIOSetInputFilterTime)
        {
          MessageBox.Show("DigitalIOSetInputFilterTime Exception occur : " + e_DigitalIOSetInputFilterTime.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
        }


        try
        {
          Status = MSXE1516.DigitalIODisableAndReleaseEvent(0, out ErrCode);
          if (Status != 0)
          {
            MessageBox.Show("DigitalIODisableAndReleaseEvent Error : " + Status.ToString(), "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
          }
        }
        catch (Exception e_DigitalIODisableAndReleaseEvent)
        {
          MessageBox.Show("DigitalIODisableAndReleaseEvent Exception occur : " + e_DigitalIODisableAndReleaseEvent.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
        }
      }

      // CB_SaveInFile is disabled while running, so its state still matches the one at start, when
      // sw_File was opened.
      if (CB_SaveInFile.Checked == true)
      {
        if (sw_File != null)
        {
          sw_File.Close();
          sw_File = null;
        }
      }

      // Restores every control that a successful start disabled.
      B_StopEvent.Enabled = false;
      B_StartEvent.Enabled = true;
      TB_FilterTime.Enabled = true;
      RB_TimeStampUsed.Enabled = true;
      RB_TimeStampNotUsed.Enabled = true;
      CB_SaveInFile.Enabled = true;
      B_SelectFile.Enabled = true;
      B_LoadInitialisation.Enabled = true;
      TB_SaveFileName.Enabled = true;

    }

    /// <summary>
    /// Runs on its own thread and ends only when ReadData returns null. It writes only into the
    /// Display* fields (and the log file), and DisplayTimer copies those to the controls.
    /// </summary>
    private void ClientThreadFct()
    {
      byte[] FrameBuffer;
      int    FrameBufferPos;
      // Local to the thread, so each start numbers its events from 0 again.
      ulong  EventCounter = 0;
      ulong  TimeStampHigh = 0;
      ulong  TimeStampLow = 0;

      // While received data is not null
      while ((FrameBuffer = Client.ReadData()) != null)
      {
        // A frame counts as an event only if bits 0..15 of its source mask are nonzero. The mask
        // is at byte 0 without time stamps and at byte 8 with them. Frames with an empty mask are
        // dropped and do not advance the counter. BitConverter reads in the machine's byte order.
        if (
           ((TimeStamp == 0) && ((BitConverter.ToUInt32(FrameBuffer, 0) & 0x0000FFFF) != 0)) 
           || 
           ((TimeStamp != 0) && ((BitConverter.ToUInt32(FrameBuffer, 2*4) & 0x0000FFFF) != 0))
           )
        {
          // The history numbers events from 0, while the counter label shows the count after
          // incrementing: the first event appears as "Event 0" with the counter at 1. The file
          // form pads to three digits, so event 7 becomes "Event 007: ".
          string EventString = "Event " + EventCounter.ToString() + ": ";
          string EventStringFile = "Event " + EventCounter.ToString("000") + ": ";
          EventCounter++;

          DisplayEventCounter = EventCounter.ToString();

          if (TimeStamp != 0)
          {
            TimeStampHigh = BitConverter.ToUInt32(FrameBuffer, 0*4);
            TimeStampLow = BitConverter.ToUInt32(FrameBuffer, 1*4);
            FrameBufferPos = 8;
            // The same string goes into the file line. Without time stamps it stays "", as reset
            // at start, leaving that column empty.
            DisplayTimeStamp = ConvertFromTime_T(TimeStampHigh, TimeStampLow);
            EventString = EventString + DisplayTimeStamp;
          }
          else
          {
            FrameBufferPos = 0;
          }

          string EventMaskStr, EventStateStr;
          // Mask and state are consecutive 32-bit words starting at FrameBufferPos.
          DisplayEventMask = BitConverter.ToUInt32(FrameBuffer, FrameBufferPos);
          DisplayEventState = BitConverter.ToUInt32(FrameBuffer, FrameBufferPos + 1 * 4);
          // On this thread InvokeRequired is true, so only the bit strings are built and no
          // control is touched.
          vConvertEventInfos(DisplayEventMask, DisplayEventState, out EventMaskStr, out EventStateStr);
          // Each bit string already ends in ';', so the line reads "Event 003: ;" + time + ";" +
          // sixteen mask bits + ";" + sixteen state bits, with an empty column between the two bit
          // groups.
          EventStringFile = EventStringFile + ';' + DisplayTimeStamp + ';' + EventMaskStr + ';' + EventStateStr;
          EventString = EventString + Environment.NewLine + "Event source: " + EventMaskStr + " / Input state: " + EventStateStr;


          DisplayText = DisplayText + EventString + Environment.NewLine;

          // sw_File is open whenever this is checked, because the checkbox is locked while running
          // and the file was opened at start.
          if (CB_SaveInFile.Checked == true)
          {
            sw_File.WriteLine(EventStringFile);
          }
        }
      }
    }

    /// <summary>
    /// Replaces the whole history text on each tick and moves the caret to the end, so the box
    /// scrolls to the newest event.
    /// </summary>
    private void DisplayTimer_Tick(object sender, System.EventArgs e)
    {
      string EventMaskStr, EventStateStr;

      TB_EventHistoric.Text = DisplayText;
      TB_EventHistoric.SelectionStart = TB_EventHistoric.Text.Length;
      TB_EventHistoric.ScrollToCaret();
      L_TimeStamp.Text = DisplayTimeStamp;
      L_EventCounter.Text = DisplayEventCounter;
      // The indicators show the last event, once one came.
      if (DisplayEventCounter != "")
      {
        vConvertEventInfos(DisplayEventMask, DisplayEventState, out EventMaskStr, out EventStateStr);
      }
    }

    private void B_SelectFile_Click(object sender, System.EventArgs e)
    {
      // Prefills the dialog with the current name. Choosing a file only sets the name; the file is
      // opened at the next start.
      OPF_SaveFile.FileName = TB_SaveFileName.Text; 
      OPF_SaveFile.Title = "Create file"; 
      OPF_SaveFile.InitialDirectory = @".";
      OPF_SaveFile.Filter = "Text file | *.txt";

      if(OPF_SaveFile.ShowDialog() == DialogResult.OK)
      {
        TB_SaveFileName.Text = OPF_SaveFile.FileName;
      }
    }

    private void B_LoadInitialisation_Click(object sender, System.EventArgs e)
    {
      // Not reachable while running, because B_LoadInitialisation is disabled between start and
      // stop.
      OPF_SelectFile.InitialDirectory = @".";
      OPF_SelectFile.FileName = "*.ini";
      OPF_SelectFile.Filter = "INI file | *.ini";
      if (OPF_SelectFile.ShowDialog() == DialogResult.OK)
      {
        LoadInitialisation(OPF_SelectFile.FileName);
      }
    }

    private void B_SaveInitialisation_Click(object sender, System.EventArgs e)
    {
      // Stays enabled while running and writes the values the controls hold at that moment.
      OPF_SaveFile.InitialDirectory = @".";
      OPF_SaveFile.Filter = "INI file | *.ini";
      if (OPF_SaveFile.ShowDialog() == DialogResult.OK)
      {
        SaveInitialisation(OPF_SaveFile.FileName);
      }
    }

  }
}
