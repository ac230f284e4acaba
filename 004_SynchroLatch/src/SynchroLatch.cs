/*
 * Windows Forms window that tests a digital input latch on a module reached over the network. The
 * connect button checks the four address fields and probes the module's SOAP service on port 5555,
 * which unlocks the configuration group. Start then runs these steps in order: set up the I/O
 * ports, set the input filter time, open a TCP stream on port 8989 with its receiving thread, and
 * enable the latch. Stop undoes them in reverse. The receiving thread decodes each event frame
 * into the shared Display* fields and the optional log file, and DisplayTimer copies those fields
 * to the controls on the form's thread. Settings can be loaded from and saved to INI files.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.IO;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using CallaLor;
using CallaLor.ZenlaRix;
using ReadWrite.MXCommon_WebReference;
using ReadWrite.MSXE1516_WebReference;

namespace SynchroLatch
{
		// Launching class
	public class SynchroLatch : System.Windows.Forms.Form
	{
		//**********************************
		//* Global variables and contants.
		//**********************************

		//WebReference
		private MXCommon MSXECommon;
		/// <summary>
		/// Both web service clients get the same Url in B_Connection_Click and a 2000 ms call
		/// timeout in SynchroLatch_Load.
		/// </summary>
		private MSXE1516 MSXE1516;
		//Color for display
		private Color LowColor;
		/// <summary>
		/// Copied from the legend boxes TB_Low and TB_High in SynchroLatch_Load, so the channel
		/// indicators always match the legend.
		/// </summary>
		private Color HighColor;
		/// <summary>
		/// Gray taken from the hidden TB_NotUsed box; indicators are painted with it whenever a
		/// connect or a start clears the display.
		/// </summary>
		private Color NotUsedColor;
		//TCP/IP interface
		private Socket SocketClient;
		/// <summary>
		/// A new stream is created on each successful start and set back to null by the stop path;
		/// while it is null, no receiving thread is expected to run.
		/// </summary>
		private AsyncClientStream Client = null;
		//Receiving thread, waited for by the stop before the client, socket and file go
		private Thread ClientThread = null;
		//Text buffer displayed
		private string DisplayText;
		/// <summary>
		/// Written by the receiving thread only when time stamps are on; otherwise it keeps the
		/// empty value set by connect or start.
		/// </summary>
		private string DisplayTimeStamp;
		/// <summary>
		/// Empty until the first event after a clear; DisplayTimer_Tick uses that empty value to
		/// leave the indicators alone.
		/// </summary>
		private string DisplaySynchroLatchCounter;
		//Last latched state displayed
		private ulong DisplayLatchedState;
		//Inputs diplay
		private TextBox[] TB_ChannelState = new TextBox[16];
		//Use time stamp for latch events information
		private int TimeStamp;
		//file that contain the logged datas
		private StreamWriter sw_File;

		//********************************************
		//* Variables for controls assignement.
		//********************************************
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
		private System.Windows.Forms.GroupBox GB_SynchroLatchConfiguration;
		private System.Windows.Forms.RadioButton RB_TimeStampUsed;
		private System.Windows.Forms.RadioButton RB_TimeStampNotUsed;
		private System.Windows.Forms.GroupBox groupBox4;
		private System.Windows.Forms.TextBox TB_ChannelState6;
		private System.Windows.Forms.TextBox TB_ChannelState11;
		private System.Windows.Forms.TextBox TB_ChannelState7;
		private System.Windows.Forms.TextBox TB_ChannelState12;
		private System.Windows.Forms.TextBox TB_ChannelState8;
		private System.Windows.Forms.TextBox TB_ChannelState13;
		private System.Windows.Forms.TextBox TB_ChannelState9;
		private System.Windows.Forms.TextBox TB_ChannelState14;
		private System.Windows.Forms.TextBox TB_ChannelState10;
		private System.Windows.Forms.TextBox TB_ChannelState1;
		private System.Windows.Forms.TextBox TB_ChannelState2;
		private System.Windows.Forms.TextBox TB_ChannelState3;
		private System.Windows.Forms.TextBox TB_ChannelState4;
		private System.Windows.Forms.TextBox TB_ChannelState0;
		private System.Windows.Forms.TextBox TB_ChannelState5;
		private System.Windows.Forms.TextBox TB_Low;
		private System.Windows.Forms.TextBox TB_High;
		private System.Windows.Forms.TextBox TB_ChannelState15;
		private System.Windows.Forms.Label label4;
		private System.Windows.Forms.Label label8;
		private System.Windows.Forms.Label label7;
		private System.Windows.Forms.Label label3;
		private System.Windows.Forms.Label label11;
		private System.Windows.Forms.Label label9;
		private System.Windows.Forms.Label label10;
		private System.Windows.Forms.Button B_StopSynchroLatch;
		private System.Windows.Forms.Button B_StartSynchroLatch;
		private System.Windows.Forms.Button B_Connection;
        /// <summary>
        /// Receives the whole DisplayText string on every timer tick, so it always shows every
        /// event since the last clear.
        /// </summary>
        internal System.Windows.Forms.TextBox TB_SynchroLatchHistoric;
		private System.Windows.Forms.Label label17;
		private System.Windows.Forms.GroupBox groupBox1;
		private System.Windows.Forms.Label l_ModuleInfo;
		private System.Windows.Forms.Label label1;
		private System.Windows.Forms.TextBox TB_FilterTime;
		/// <summary>
		/// Its interval is set to 1 ms in the designer. It is enabled only after the latch has been
		/// enabled on the module, and it is the first thing turned off when stopping.
		/// </summary>
		private System.Windows.Forms.Timer DisplayTimer;
		private System.Windows.Forms.Label L_TimeStamp;
		private System.Windows.Forms.Label label2;
		private System.Windows.Forms.Label L_SynchroLatchCounter;
		private System.Windows.Forms.CheckBox CB_SaveInFile;
		private System.Windows.Forms.Button B_SelectFile;
		private System.Windows.Forms.SaveFileDialog OPF_SaveFile;
		private System.Windows.Forms.OpenFileDialog OPF_SelectFile;
		private System.Windows.Forms.TextBox TB_SaveFileName;
		private System.Windows.Forms.Button B_SaveInitialisation;
		private System.Windows.Forms.Button B_LoadInitialisation;
		/// <summary>
		/// Stays invisible; its only role is to supply NotUsedColor.
		/// </summary>
		private System.Windows.Forms.TextBox TB_NotUsed;
		private System.ComponentModel.IContainer components;
		

		//********************
		// Constructor method
		//********************
		public SynchroLatch()
		{
			// TB_ChannelState is still empty here; it is filled in SynchroLatch_Load, so no code
			// may index it before the form has loaded.
			InitializeComponent();
		}

		//******************************
		// Release all resources method
		//******************************
		protected override void Dispose(bool disposing)
		{
			// True only for an explicit Dispose call; finalizer calls must not touch other managed
			// objects.
			if (disposing)
			{

				//If any exist release im juste now.
				if((components != null))
				{
					// components holds DisplayTimer, which InitializeComponent created with this
					// container, so the timer is disposed here.
					components.Dispose();
				}
			}

			base.Dispose(disposing);
		}

		//**********************
		// Designer's screen area
		//**********************
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(SynchroLatch));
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
			this.GB_SynchroLatchConfiguration = new System.Windows.Forms.GroupBox();
			this.B_SaveInitialisation = new System.Windows.Forms.Button();
			this.B_LoadInitialisation = new System.Windows.Forms.Button();
			this.TB_SaveFileName = new System.Windows.Forms.TextBox();
			this.B_SelectFile = new System.Windows.Forms.Button();
			this.CB_SaveInFile = new System.Windows.Forms.CheckBox();
			this.TB_FilterTime = new System.Windows.Forms.TextBox();
			this.label1 = new System.Windows.Forms.Label();
			this.B_StopSynchroLatch = new System.Windows.Forms.Button();
			this.B_StartSynchroLatch = new System.Windows.Forms.Button();
			this.RB_TimeStampUsed = new System.Windows.Forms.RadioButton();
			this.RB_TimeStampNotUsed = new System.Windows.Forms.RadioButton();
			this.groupBox4 = new System.Windows.Forms.GroupBox();
            this.TB_NotUsed = new System.Windows.Forms.TextBox();
            this.TB_SynchroLatchHistoric = new System.Windows.Forms.TextBox();
			this.label2 = new System.Windows.Forms.Label();
			this.label4 = new System.Windows.Forms.Label();
			this.label17 = new System.Windows.Forms.Label();
			this.L_SynchroLatchCounter = new System.Windows.Forms.Label();
			this.L_TimeStamp = new System.Windows.Forms.Label();
			this.label10 = new System.Windows.Forms.Label();
			this.label3 = new System.Windows.Forms.Label();
			this.TB_ChannelState6 = new System.Windows.Forms.TextBox();
			this.TB_ChannelState1 = new System.Windows.Forms.TextBox();
			this.TB_ChannelState11 = new System.Windows.Forms.TextBox();
			this.TB_ChannelState7 = new System.Windows.Forms.TextBox();
			this.TB_ChannelState2 = new System.Windows.Forms.TextBox();
			this.TB_ChannelState12 = new System.Windows.Forms.TextBox();
			this.TB_ChannelState8 = new System.Windows.Forms.TextBox();
			this.TB_ChannelState3 = new System.Windows.Forms.TextBox();
			this.TB_ChannelState13 = new System.Windows.Forms.TextBox();
			this.TB_ChannelState9 = new System.Windows.Forms.TextBox();
			this.TB_ChannelState4 = new System.Windows.Forms.TextBox();
			this.TB_Low = new System.Windows.Forms.TextBox();
			this.TB_High = new System.Windows.Forms.TextBox();
			this.TB_ChannelState15 = new System.Windows.Forms.TextBox();
			this.TB_ChannelState14 = new System.Windows.Forms.TextBox();
			this.TB_ChannelState0 = new System.Windows.Forms.TextBox();
			this.TB_ChannelState10 = new System.Windows.Forms.TextBox();
			this.TB_ChannelState5 = new System.Windows.Forms.TextBox();
			this.label11 = new System.Windows.Forms.Label();
			this.label9 = new System.Windows.Forms.Label();
			this.label8 = new System.Windows.Forms.Label();
			this.label7 = new System.Windows.Forms.Label();
			this.B_Connection = new System.Windows.Forms.Button();
			this.groupBox1 = new System.Windows.Forms.GroupBox();
			this.l_ModuleInfo = new System.Windows.Forms.Label();
			this.DisplayTimer = new System.Windows.Forms.Timer(this.components);
			this.OPF_SaveFile = new System.Windows.Forms.SaveFileDialog();
			this.OPF_SelectFile = new System.Windows.Forms.OpenFileDialog();
			this.groupBox2.SuspendLayout();
			this.groupBox3.SuspendLayout();
			this.GB_SynchroLatchConfiguration.SuspendLayout();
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
			this.L_Desciption.Text = "This sample initialise all digital io ports (2 channels) as input and test the sy" +
				"nchro latch event logic.";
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
			this.L_Help.Text = resources.GetString("L_Help.Text");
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
			// GB_SynchroLatchConfiguration
			// 
			this.GB_SynchroLatchConfiguration.Controls.Add(this.B_SaveInitialisation);
			this.GB_SynchroLatchConfiguration.Controls.Add(this.B_LoadInitialisation);
			this.GB_SynchroLatchConfiguration.Controls.Add(this.TB_SaveFileName);
			this.GB_SynchroLatchConfiguration.Controls.Add(this.B_SelectFile);
			this.GB_SynchroLatchConfiguration.Controls.Add(this.CB_SaveInFile);
			this.GB_SynchroLatchConfiguration.Controls.Add(this.TB_FilterTime);
			this.GB_SynchroLatchConfiguration.Controls.Add(this.label1);
			this.GB_SynchroLatchConfiguration.Controls.Add(this.B_StopSynchroLatch);
			this.GB_SynchroLatchConfiguration.Controls.Add(this.B_StartSynchroLatch);
			this.GB_SynchroLatchConfiguration.Controls.Add(this.RB_TimeStampUsed);
			this.GB_SynchroLatchConfiguration.Controls.Add(this.RB_TimeStampNotUsed);
			this.GB_SynchroLatchConfiguration.Enabled = false;
			this.GB_SynchroLatchConfiguration.ForeColor = System.Drawing.Color.Blue;
			this.GB_SynchroLatchConfiguration.Location = new System.Drawing.Point(8, 199);
			this.GB_SynchroLatchConfiguration.Name = "GB_SynchroLatchConfiguration";
			this.GB_SynchroLatchConfiguration.Size = new System.Drawing.Size(987, 213);
			this.GB_SynchroLatchConfiguration.TabIndex = 10;
			this.GB_SynchroLatchConfiguration.TabStop = false;
			this.GB_SynchroLatchConfiguration.Text = "Digital input synchro latch configuration";
			// 
			// B_SaveInitialisation
			// 
			this.B_SaveInitialisation.ForeColor = System.Drawing.Color.Black;
			this.B_SaveInitialisation.Location = new System.Drawing.Point(492, 169);
			this.B_SaveInitialisation.Name = "B_SaveInitialisation";
			this.B_SaveInitialisation.Size = new System.Drawing.Size(436, 31);
			this.B_SaveInitialisation.TabIndex = 11;
			this.B_SaveInitialisation.Text = "Sa&ve initialisation";
			this.B_SaveInitialisation.UseVisualStyleBackColor = true;
			this.B_SaveInitialisation.Click += new System.EventHandler(this.B_SaveInitialisation_Click);
			// 
			// B_LoadInitialisation
			// 
			this.B_LoadInitialisation.ForeColor = System.Drawing.Color.Black;
			this.B_LoadInitialisation.Location = new System.Drawing.Point(45, 169);
			this.B_LoadInitialisation.Name = "B_LoadInitialisation";
			this.B_LoadInitialisation.Size = new System.Drawing.Size(436, 31);
			this.B_LoadInitialisation.TabIndex = 10;
			this.B_LoadInitialisation.Text = "&Load initialisation";
			this.B_LoadInitialisation.UseVisualStyleBackColor = true;
			this.B_LoadInitialisation.Click += new System.EventHandler(this.B_LoadInitialisation_Click);
			// 
			// TB_SaveFileName
			// 
			this.TB_SaveFileName.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.TB_SaveFileName.Location = new System.Drawing.Point(221, 74);
			this.TB_SaveFileName.Multiline = true;
			this.TB_SaveFileName.Name = "TB_SaveFileName";
			this.TB_SaveFileName.ReadOnly = true;
			this.TB_SaveFileName.ScrollBars = System.Windows.Forms.ScrollBars.Both;
			this.TB_SaveFileName.Size = new System.Drawing.Size(740, 38);
			this.TB_SaveFileName.TabIndex = 9;
			// 
			// B_SelectFile
			// 
			this.B_SelectFile.ForeColor = System.Drawing.Color.Black;
			this.B_SelectFile.Location = new System.Drawing.Point(45, 94);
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
			this.CB_SaveInFile.Location = new System.Drawing.Point(46, 73);
			this.CB_SaveInFile.Name = "CB_SaveInFile";
			this.CB_SaveInFile.Size = new System.Drawing.Size(175, 17);
			this.CB_SaveInFile.TabIndex = 6;
			this.CB_SaveInFile.Text = "Save synchro latch states in file";
			this.CB_SaveInFile.UseVisualStyleBackColor = true;
			// 
			// TB_FilterTime
			// 
			this.TB_FilterTime.Location = new System.Drawing.Point(370, 49);
			this.TB_FilterTime.Name = "TB_FilterTime";
			this.TB_FilterTime.Size = new System.Drawing.Size(73, 20);
			this.TB_FilterTime.TabIndex = 5;
			this.TB_FilterTime.Text = "0";
			// 
			// label1
			// 
			this.label1.AutoSize = true;
			this.label1.Location = new System.Drawing.Point(42, 51);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(305, 13);
			this.label1.TabIndex = 4;
			this.label1.Text = "Filter time for the digital inputs in µs (0 to 65535). 0 for disabled :";
			// 
			// B_StopSynchroLatch
			// 
			this.B_StopSynchroLatch.Enabled = false;
			this.B_StopSynchroLatch.ForeColor = System.Drawing.Color.Black;
			this.B_StopSynchroLatch.Location = new System.Drawing.Point(492, 132);
			this.B_StopSynchroLatch.Name = "B_StopSynchroLatch";
			this.B_StopSynchroLatch.Size = new System.Drawing.Size(436, 31);
			this.B_StopSynchroLatch.TabIndex = 3;
			this.B_StopSynchroLatch.Text = "&Stop the synchro latch event logic";
			this.B_StopSynchroLatch.UseVisualStyleBackColor = true;
			this.B_StopSynchroLatch.Click += new System.EventHandler(this.B_StopSynchroLatch_Click);
			// 
			// B_StartSynchroLatch
			// 
			this.B_StartSynchroLatch.ForeColor = System.Drawing.Color.Black;
			this.B_StartSynchroLatch.Location = new System.Drawing.Point(45, 132);
			this.B_StartSynchroLatch.Name = "B_StartSynchroLatch";
			this.B_StartSynchroLatch.Size = new System.Drawing.Size(436, 31);
			this.B_StartSynchroLatch.TabIndex = 3;
			this.B_StartSynchroLatch.Text = "&Initialise the I/O ports and start the synchro latch event logic";
			this.B_StartSynchroLatch.UseVisualStyleBackColor = true;
			this.B_StartSynchroLatch.Click += new System.EventHandler(this.B_StartSynchroLatch_Click);
			// 
			// RB_TimeStampUsed
			// 
			this.RB_TimeStampUsed.AutoSize = true;
			this.RB_TimeStampUsed.Location = new System.Drawing.Point(242, 23);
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
			this.RB_TimeStampNotUsed.Location = new System.Drawing.Point(45, 23);
			this.RB_TimeStampNotUsed.Name = "RB_TimeStampNotUsed";
			this.RB_TimeStampNotUsed.Size = new System.Drawing.Size(123, 17);
			this.RB_TimeStampNotUsed.TabIndex = 2;
			this.RB_TimeStampNotUsed.TabStop = true;
			this.RB_TimeStampNotUsed.Text = "Time stamp not used";
			this.RB_TimeStampNotUsed.UseVisualStyleBackColor = true;
			// 
			// groupBox4
			// 
			this.groupBox4.Controls.Add(this.TB_NotUsed);
			this.groupBox4.Controls.Add(this.TB_SynchroLatchHistoric);
			this.groupBox4.Controls.Add(this.label2);
			this.groupBox4.Controls.Add(this.label4);
			this.groupBox4.Controls.Add(this.label17);
			this.groupBox4.Controls.Add(this.L_SynchroLatchCounter);
			this.groupBox4.Controls.Add(this.L_TimeStamp);
			this.groupBox4.Controls.Add(this.label10);
			this.groupBox4.Controls.Add(this.label3);
			this.groupBox4.Controls.Add(this.TB_ChannelState6);
			this.groupBox4.Controls.Add(this.TB_ChannelState1);
			this.groupBox4.Controls.Add(this.TB_ChannelState11);
			this.groupBox4.Controls.Add(this.TB_ChannelState7);
			this.groupBox4.Controls.Add(this.TB_ChannelState2);
			this.groupBox4.Controls.Add(this.TB_ChannelState12);
			this.groupBox4.Controls.Add(this.TB_ChannelState8);
			this.groupBox4.Controls.Add(this.TB_ChannelState3);
			this.groupBox4.Controls.Add(this.TB_ChannelState13);
			this.groupBox4.Controls.Add(this.TB_ChannelState9);
			this.groupBox4.Controls.Add(this.TB_ChannelState4);
			this.groupBox4.Controls.Add(this.TB_Low);
			this.groupBox4.Controls.Add(this.TB_High);
			this.groupBox4.Controls.Add(this.TB_ChannelState15);
			this.groupBox4.Controls.Add(this.TB_ChannelState14);
			this.groupBox4.Controls.Add(this.TB_ChannelState0);
			this.groupBox4.Controls.Add(this.TB_ChannelState10);
			this.groupBox4.Controls.Add(this.TB_ChannelState5);
			this.groupBox4.Controls.Add(this.label11);
			this.groupBox4.Controls.Add(this.label9);
			this.groupBox4.Controls.Add(this.label8);
			this.groupBox4.Controls.Add(this.label7);
			this.groupBox4.ForeColor = System.Drawing.Color.Blue;
			this.groupBox4.Location = new System.Drawing.Point(8, 418);
			this.groupBox4.Name = "groupBox4";
			this.groupBox4.Size = new System.Drawing.Size(986, 290);
			this.groupBox4.TabIndex = 10;
			this.groupBox4.TabStop = false;
			this.groupBox4.Text = "Digital input synchro latch status";
			// 
			// TB_NotUsed
			// 
            this.TB_NotUsed.BackColor = System.Drawing.Color.Gray;
			this.TB_NotUsed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.TB_NotUsed.Enabled = false;
			this.TB_NotUsed.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.TB_NotUsed.Location = new System.Drawing.Point(123, 57);
			this.TB_NotUsed.Name = "TB_NotUsed";
			this.TB_NotUsed.Size = new System.Drawing.Size(11, 11);
			this.TB_NotUsed.TabIndex = 142;
			this.TB_NotUsed.Visible = false;
			// 
			// TB_SynchroLatchHistoric
			// 
			this.TB_SynchroLatchHistoric.Font = new System.Drawing.Font("Courier New", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.TB_SynchroLatchHistoric.Location = new System.Drawing.Point(11, 92);
            this.TB_SynchroLatchHistoric.Multiline = true;
            this.TB_SynchroLatchHistoric.Name = "TB_SynchroLatchHistoric";
            this.TB_SynchroLatchHistoric.ReadOnly = true;
            this.TB_SynchroLatchHistoric.ScrollBars = System.Windows.Forms.ScrollBars.Both;
            this.TB_SynchroLatchHistoric.Size = new System.Drawing.Size(957, 192);
			this.TB_SynchroLatchHistoric.TabIndex = 141;
			// 
			// label2
			// 
			this.label2.AutoSize = true;
			this.label2.Location = new System.Drawing.Point(346, 16);
			this.label2.Name = "label2";
			this.label2.Size = new System.Drawing.Size(160, 13);
			this.label2.TabIndex = 4;
			this.label2.Text = "Number of synchro latch events:";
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
			this.label17.Location = new System.Drawing.Point(6, 76);
			this.label17.Name = "label17";
			this.label17.Size = new System.Drawing.Size(141, 13);
			this.label17.TabIndex = 1;
			this.label17.Text = "Synchro latch event historic:";
			// 
			// L_SynchroLatchCounter
			// 
			this.L_SynchroLatchCounter.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.L_SynchroLatchCounter.ForeColor = System.Drawing.Color.Green;
			this.L_SynchroLatchCounter.Location = new System.Drawing.Point(517, 16);
			this.L_SynchroLatchCounter.Name = "L_SynchroLatchCounter";
			this.L_SynchroLatchCounter.Size = new System.Drawing.Size(208, 13);
			this.L_SynchroLatchCounter.TabIndex = 1;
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
			this.label10.Size = new System.Drawing.Size(94, 13);
			this.label10.TabIndex = 1;
			this.label10.Text = "Last latched state:";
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
			this.TB_ChannelState6.Location = new System.Drawing.Point(514, 67);
			this.TB_ChannelState6.Name = "TB_ChannelState6";
			this.TB_ChannelState6.Size = new System.Drawing.Size(11, 11);
			this.TB_ChannelState6.TabIndex = 0;
			// 
			// TB_ChannelState1
			// 
            this.TB_ChannelState1.BackColor = System.Drawing.Color.Gray;
			this.TB_ChannelState1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.TB_ChannelState1.Enabled = false;
			this.TB_ChannelState1.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.TB_ChannelState1.Location = new System.Drawing.Point(599, 67);
			this.TB_ChannelState1.Name = "TB_ChannelState1";
			this.TB_ChannelState1.Size = new System.Drawing.Size(11, 11);
			this.TB_ChannelState1.TabIndex = 0;
			// 
			// TB_ChannelState11
			// 
            this.TB_ChannelState11.BackColor = System.Drawing.Color.Gray;
			this.TB_ChannelState11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.TB_ChannelState11.Enabled = false;
			this.TB_ChannelState11.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.TB_ChannelState11.Location = new System.Drawing.Point(416, 67);
			this.TB_ChannelState11.Name = "TB_ChannelState11";
			this.TB_ChannelState11.Size = new System.Drawing.Size(11, 11);
			this.TB_ChannelState11.TabIndex = 0;
			// 
			// TB_ChannelState7
			// 
            this.TB_ChannelState7.BackColor = System.Drawing.Color.Gray;
			this.TB_ChannelState7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.TB_ChannelState7.Enabled = false;
			this.TB_ChannelState7.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.TB_ChannelState7.Location = new System.Drawing.Point(497, 67);
			this.TB_ChannelState7.Name = "TB_ChannelState7";
			this.TB_ChannelState7.Size = new System.Drawing.Size(11, 11);
			this.TB_ChannelState7.TabIndex = 0;
			// 
			// TB_ChannelState2
			// 
            this.TB_ChannelState2.BackColor = System.Drawing.Color.Gray;
			this.TB_ChannelState2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.TB_ChannelState2.Enabled = false;
			this.TB_ChannelState2.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.TB_ChannelState2.Location = new System.Drawing.Point(582, 67);
			this.TB_ChannelState2.Name = "TB_ChannelState2";
			this.TB_ChannelState2.Size = new System.Drawing.Size(11, 11);
			this.TB_ChannelState2.TabIndex = 0;
			// 
			// TB_ChannelState12
			// 
            this.TB_ChannelState12.BackColor = System.Drawing.Color.Gray;
			this.TB_ChannelState12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.TB_ChannelState12.Enabled = false;
			this.TB_ChannelState12.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.TB_ChannelState12.Location = new System.Drawing.Point(399, 67);
			this.TB_ChannelState12.Name = "TB_ChannelState12";
			this.TB_ChannelState12.Size = new System.Drawing.Size(11, 11);
			this.TB_ChannelState12.TabIndex = 0;
			// 
			// TB_ChannelState8
			// 
            this.TB_ChannelState8.BackColor = System.Drawing.Color.Gray;
			this.TB_ChannelState8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.TB_ChannelState8.Enabled = false;
			this.TB_ChannelState8.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.TB_ChannelState8.Location = new System.Drawing.Point(467, 67);
			this.TB_ChannelState8.Name = "TB_ChannelState8";
			this.TB_ChannelState8.Size = new System.Drawing.Size(11, 11);
			this.TB_ChannelState8.TabIndex = 0;
			// 
			// TB_ChannelState3
			// 
            this.TB_ChannelState3.BackColor = System.Drawing.Color.Gray;
			this.TB_ChannelState3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.TB_ChannelState3.Enabled = false;
			this.TB_ChannelState3.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.TB_ChannelState3.Location = new System.Drawing.Point(565, 67);
			this.TB_ChannelState3.Name = "TB_ChannelState3";
			this.TB_ChannelState3.Size = new System.Drawing.Size(11, 11);
			this.TB_ChannelState3.TabIndex = 0;
			// 
			// TB_ChannelState13
			// 
            this.TB_ChannelState13.BackColor = System.Drawing.Color.Gray;
			this.TB_ChannelState13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.TB_ChannelState13.Enabled = false;
			this.TB_ChannelState13.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.TB_ChannelState13.Location = new System.Drawing.Point(382, 67);
			this.TB_ChannelState13.Name = "TB_ChannelState13";
			this.TB_ChannelState13.Size = new System.Drawing.Size(11, 11);
			this.TB_ChannelState13.TabIndex = 0;
			// 
			// TB_ChannelState9
			// 
            this.TB_ChannelState9.BackColor = System.Drawing.Color.Gray;
			this.TB_ChannelState9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.TB_ChannelState9.Enabled = false;
			this.TB_ChannelState9.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.TB_ChannelState9.Location = new System.Drawing.Point(450, 67);
			this.TB_ChannelState9.Name = "TB_ChannelState9";
			this.TB_ChannelState9.Size = new System.Drawing.Size(11, 11);
			this.TB_ChannelState9.TabIndex = 0;
			// 
			// TB_ChannelState4
			// 
            this.TB_ChannelState4.BackColor = System.Drawing.Color.Gray;
			this.TB_ChannelState4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.TB_ChannelState4.Enabled = false;
			this.TB_ChannelState4.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.TB_ChannelState4.Location = new System.Drawing.Point(548, 67);
			this.TB_ChannelState4.Name = "TB_ChannelState4";
			this.TB_ChannelState4.Size = new System.Drawing.Size(11, 11);
			this.TB_ChannelState4.TabIndex = 0;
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
			this.TB_ChannelState15.Location = new System.Drawing.Point(348, 67);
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
			this.TB_ChannelState14.Location = new System.Drawing.Point(365, 67);
			this.TB_ChannelState14.Name = "TB_ChannelState14";
			this.TB_ChannelState14.Size = new System.Drawing.Size(11, 11);
			this.TB_ChannelState14.TabIndex = 0;
			// 
			// TB_ChannelState0
			// 
            this.TB_ChannelState0.BackColor = System.Drawing.Color.Gray;
			this.TB_ChannelState0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.TB_ChannelState0.Enabled = false;
			this.TB_ChannelState0.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.TB_ChannelState0.Location = new System.Drawing.Point(616, 67);
			this.TB_ChannelState0.Name = "TB_ChannelState0";
			this.TB_ChannelState0.Size = new System.Drawing.Size(11, 11);
			this.TB_ChannelState0.TabIndex = 0;
			// 
			// TB_ChannelState10
			// 
            this.TB_ChannelState10.BackColor = System.Drawing.Color.Gray;
			this.TB_ChannelState10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.TB_ChannelState10.Enabled = false;
			this.TB_ChannelState10.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.TB_ChannelState10.Location = new System.Drawing.Point(433, 67);
			this.TB_ChannelState10.Name = "TB_ChannelState10";
			this.TB_ChannelState10.Size = new System.Drawing.Size(11, 11);
			this.TB_ChannelState10.TabIndex = 0;
			// 
			// TB_ChannelState5
			// 
            this.TB_ChannelState5.BackColor = System.Drawing.Color.Gray;
			this.TB_ChannelState5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.TB_ChannelState5.Enabled = false;
			this.TB_ChannelState5.Font = new System.Drawing.Font("Microsoft Sans Serif", 2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.TB_ChannelState5.Location = new System.Drawing.Point(531, 67);
			this.TB_ChannelState5.Name = "TB_ChannelState5";
			this.TB_ChannelState5.Size = new System.Drawing.Size(11, 11);
			this.TB_ChannelState5.TabIndex = 0;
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
			// SynchroLatch
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(1007, 718);
			this.Controls.Add(this.groupBox1);
			this.Controls.Add(this.groupBox3);
			this.Controls.Add(this.GB_SynchroLatchConfiguration);
			this.Controls.Add(this.groupBox4);
			this.Controls.Add(this.groupBox2);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
			this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
			this.Name = "SynchroLatch";
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "C# DigitalIO synchro latch event sample";
			this.Load += new System.EventHandler(this.SynchroLatch_Load);
			this.Closed += new System.EventHandler(this.SynchroLatch_Closed);
			this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.SynchroLatch_FormClosing);
			this.groupBox2.ResumeLayout(false);
			this.groupBox3.ResumeLayout(false);
			this.GB_SynchroLatchConfiguration.ResumeLayout(false);
			this.GB_SynchroLatchConfiguration.PerformLayout();
			this.groupBox4.ResumeLayout(false);
			this.groupBox4.PerformLayout();
			this.groupBox1.ResumeLayout(false);
			this.groupBox1.PerformLayout();
			this.ResumeLayout(false);

		}
		//************************
		// Application entry point
		//************************
        [STAThread]
		static void Main() 
		{
			// The [STAThread] apartment is required by the common file dialogs that the select,
			// load and save buttons open.
			Application.Run(new SynchroLatch());
		}

		//*************************************
		// IniFile configuration file load
		//*************************************
		private void LoadInitialisation(string FileName)
		{
			// Reads url, WantTimeStamp, WantSaveInFile and SaveFileName from section
			// SynchroLatchConfig into the controls; the filter time box is left unchanged.
			string URL = "";
			string WantTimeStamp = "";
			string WantSaveInFile = "";
			string SaveFileName = "";
			// This array is replaced by the result of Split below.
			string[] URLTab = new string[4];

			Ini.IniFile Ini = new Ini.IniFile(FileName);

			try
			{
				URL = Ini.IniReadValue("SynchroLatchConfig", "url").Trim();
				WantTimeStamp = Ini.IniReadValue("SynchroLatchConfig", "WantTimeStamp");
				WantSaveInFile = Ini.IniReadValue("SynchroLatchConfig", "WantSaveInFile");
				SaveFileName = Ini.IniReadValue("SynchroLatchConfig", "SaveFileName");
				// A url with fewer than four dot-separated parts makes one of the next indexings
				// throw, and the catch below reports it.
				URLTab = URL.Split('.');
				TB_IPAddress_0.Text = URLTab[0];
				TB_IPAddress_1.Text = URLTab[1];
				TB_IPAddress_2.Text = URLTab[2];
				TB_IPAddress_3.Text = URLTab[3];
				// Only the exact lowercase "y" selects time stamps; "Y", "yes" or an empty value
				// select "not used". The same rule applies to WantSaveInFile.
				if (WantTimeStamp == "y")
					RB_TimeStampUsed.Checked = true;
				else
					RB_TimeStampNotUsed.Checked = true;
				if (WantSaveInFile == "y")
					CB_SaveInFile.Checked = true;
				else
					CB_SaveInFile.Checked = false;
				// Copied even when empty; an empty name makes the later StreamWriter open fail
				// with a message.
				TB_SaveFileName.Text = SaveFileName;
			}
			catch(Exception e)
			{
				// After the message the application exits, whether this was called during load or
				// from the load button.
				MessageBox.Show(FileName + " read INI Exception occur : " + e.Message,"Function error",MessageBoxButtons.OK, MessageBoxIcon.Warning);
				Application.Exit();
			}
		}
		/// <summary>
		/// Writes the same four keys that LoadInitialisation reads, so a saved file can be loaded
		/// back.
		/// </summary>
		private void SaveInitialisation(string FileName)
		{
			// The target starts as a copy of default.ini, overwriting any existing file, so that
			// file's other content is kept and only these keys are rewritten.
			System.IO.File.Copy("default.ini",FileName,true);
			Ini.IniFile Ini = new Ini.IniFile(FileName);

			try
			{
				Ini.IniWriteValue("SynchroLatchConfig", "url", TB_IPAddress_0.Text + "." + TB_IPAddress_1.Text + "." + TB_IPAddress_2.Text + "." + TB_IPAddress_3.Text);
				if (RB_TimeStampUsed.Checked)
					Ini.IniWriteValue("SynchroLatchConfig", "WantTimeStamp", "y");
				else
					Ini.IniWriteValue("SynchroLatchConfig", "WantTimeStamp", "n");
				if (CB_SaveInFile.Checked)
					Ini.IniWriteValue("SynchroLatchConfig", "WantSaveInFile", "y");
				else
					Ini.IniWriteValue("SynchroLatchConfig", "WantSaveInFile", "n");
				Ini.IniWriteValue("SynchroLatchConfig", "SaveFileName", TB_SaveFileName.Text);
			}
			catch(Exception e)
			{
				MessageBox.Show(FileName + " read INI Exception occur : " + e.Message,"Function error",MessageBoxButtons.OK, MessageBoxIcon.Warning);
			}
		}
		/// <summary>
		/// Writes the current settings in INI layout at the head of the log; it needs sw_File to be
		/// open and is called only from the start handler right after the file is opened. Unlike
		/// SaveInitialisation, it also records FilterTime.
		/// </summary>
		private void SaveInitialisationInTextFile()
		{
			sw_File.WriteLine("[SynchroLatchConfig]"); 
			sw_File.WriteLine("url =" + TB_IPAddress_0.Text + "." + TB_IPAddress_1.Text + "." + TB_IPAddress_2.Text + "." + TB_IPAddress_3.Text);
			sw_File.WriteLine("# Defined if want to receive the time stamp information by an synchro latch event (n:no, y:yes)");
			if (RB_TimeStampUsed.Checked)
				sw_File.WriteLine("WantTimeStamp = y"); 
			else
				sw_File.WriteLine("WantTimeStamp = n"); 
			sw_File.WriteLine("# Filter time for the digital input (0 to 65535) in us, 0 for disabled"); 
			sw_File.WriteLine("FilterTime = " + TB_FilterTime.Text);
			if (CB_SaveInFile.Checked)
				sw_File.WriteLine("WantSaveInFile = y"); 
			else
				sw_File.WriteLine("WantSaveInFile = n"); 
			sw_File.WriteLine("SaveFileName = " + TB_SaveFileName.Text);
		}

		//***********************************************
		// Screen Loading, initilaisation of control task
		//***********************************************
		private void SynchroLatch_Load(object sender, System.EventArgs e)
		{
			//Creation of the SOAP client based on the WSDL xml file
			MSXECommon = new MXCommon();
			// Each call through these clients waits at most 2000 ms before it throws.
			MSXE1516 = new MSXE1516();
			MSXECommon.Timeout = 2000;
			MSXE1516.Timeout = 2000;

			//save the background color of the inputs displayed
			LowColor  = TB_Low.BackColor;
			HighColor = TB_High.BackColor;
            NotUsedColor = TB_NotUsed.BackColor;
			//Create an array from TextBox array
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

			// Element 0 is the program path, so a length of 2 means exactly one argument. If that
			// file does not exist, nothing is loaded and default.ini is not tried. With two or
			// more arguments, default.ini is used.
			if (Environment.GetCommandLineArgs().Length == 2)
			{
				if (System.IO.File.Exists(Environment.GetCommandLineArgs()[1]))
					LoadInitialisation(Environment.GetCommandLineArgs()[1]); 
			}
			else
			{
				if (System.IO.File.Exists("default.ini"))
					LoadInitialisation("default.ini"); 
			}
		}

		//*************************************************
		// called when screen is closed, close all tasks.
		//*************************************************
		private void SynchroLatch_FormClosing(object sender, System.Windows.Forms.FormClosingEventArgs e)
		{
			// Runs the full stop path before the window goes away: the receiving thread is joined
			// and, if a run is active, the latch is released on the module.
			B_StopSynchroLatch_Click(null, null);
		}
		private void SynchroLatch_Closed(object sender, System.EventArgs e)
		{
			// Drops the client references and forces a collection once the window is closed.
			if(MSXE1516 != null)
			{
				MSXE1516 = null;
			}
			if (MSXECommon != null)
			{
				MSXECommon = null;
			}
			System.GC.Collect(); 
		}

		//****************************
		// called when an input button
		// of an ip address is entered
		//****************************
		private void TB_IPAddress_0_Enter(object sender, System.EventArgs e)
		{
			// Selecting all the text lets typing replace the whole octet; the other three handlers
			// do the same for their fields.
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

		//*********************************************
		// Functions for string converting
		//*********************************************
		public string ConvertFromTime_T(ulong ulTimeStampHigh, ulong ulTimeStampLow)
		{
			// The low word is split into thousands and remainder: 123456 gives ms 123 and µs 456,
			// shown as ".123.456". A value of 1000000 or more gives ms with more than three
			// digits.
			ulong ulTimeStampMs = ulTimeStampLow/1000L;
			ulong ulTimeStampUs =	ulTimeStampLow%1000L;

			DateTime sReference = new DateTime(1970, 1, 1, 0, 0, 0, 0);
			// The high word counts whole seconds from 1970-01-01 00:00:00, with no time-zone
			// shift. For example, 60 gives 00:01:00 on that day, formatted by DateTime.ToString in
			// the current culture.
			long lTicks = sReference.Ticks + (long)ulTimeStampHigh * TimeSpan.TicksPerSecond;

			DateTime sEventTime = new DateTime(lTicks);
			return sEventTime.ToString() + '.' + ulTimeStampMs.ToString("D3") + '.' + ulTimeStampUs.ToString("D3"); 
		}
		
		//*********************************************
		// Functions for test
		//*********************************************
		private void vConvertSynchroLatchInfos(ulong LatchedState, out string LatchedStateStr)
		{
			// Walks from bit 15 down to bit 0, so the string lists Inp15 first, as in the log
			// header. 0x0005 gives fourteen "0;" followed by "1;0;1;", always sixteen entries with
			// a trailing semicolon. Bits above 15 are ignored.
			LatchedStateStr = "";
			for (int cpt = 15; cpt >= 0; cpt--)
			{
				// Bit n of the latched word is channel n, and TB_ChannelState[n] is its indicator.
				// It is painted on the form's thread only (DisplayTimer_Tick): from the receiving
				// thread only the string is built.
				if (((LatchedState>>cpt)&1) == 1)
				{
					if (!InvokeRequired) TB_ChannelState[cpt].BackColor = this.HighColor;
					LatchedStateStr += "1;";
				}
				else
				{
					if (!InvokeRequired) TB_ChannelState[cpt].BackColor = this.LowColor;
					LatchedStateStr += "0;";
				}
			}
		}
			
		//*********
		// Page 1
		//*********
		private void B_Connection_Click(object sender, System.EventArgs e)
		{
			//variables locales
			byte[] module_info = new Byte[200];
			// The module type reply is decoded as ASCII into the info label; the 200-byte buffer
			// is replaced by the out argument.
			ASCIIEncoding encoding = new System.Text.ASCIIEncoding();
			ulong ip_part;

			// Any running acquisition is torn down first. The configuration group is then locked
			// and only unlocked again by a successful probe.
			B_StopSynchroLatch_Click(null, null);
			GB_SynchroLatchConfiguration.Enabled = false;
			//clear the module information
			l_ModuleInfo.Text = "";
			TB_SynchroLatchHistoric.Text ="";
			DisplayText = "";
			DisplayTimeStamp = "";
			DisplaySynchroLatchCounter = "";
			L_TimeStamp.Text = "";
			L_SynchroLatchCounter.Text = "";
			// Every indicator returns to gray until a new latched state arrives.
			for (int cptIn = 0; cptIn < 16; cptIn++)
			{
				TB_ChannelState[cptIn].BackColor = NotUsedColor;
			}

			// Empty fields are rejected first, with their own message.
			if (TB_IPAddress_0.Text.ToString() == "" || TB_IPAddress_1.Text.ToString() == "" || TB_IPAddress_2.Text.ToString() == "" || TB_IPAddress_3.Text.ToString() == "") 
			{
				MessageBox.Show("The IP address you enter is not valid, please try again.","IP address error",MessageBoxButtons.OK, MessageBoxIcon.Warning);
				return;
			}
			// Each part must be a base-10 number below 256; other text gets the part's message.
			if (UInt64.TryParse(TB_IPAddress_0.Text, System.Globalization.NumberStyles.None, null, out ip_part) && (ip_part < 256))
			{
				if (UInt64.TryParse(TB_IPAddress_1.Text, System.Globalization.NumberStyles.None, null, out ip_part) && (ip_part < 256))
				{
					if (UInt64.TryParse(TB_IPAddress_2.Text, System.Globalization.NumberStyles.None, null, out ip_part) && (ip_part < 256))
					{
						if (UInt64.TryParse(TB_IPAddress_3.Text, System.Globalization.NumberStyles.None, null, out ip_part) && (ip_part < 256))
						{
							//Creation of SOAP client in function of IP address
							try
							{	
								// The Url is built from the text as typed. NumberStyles.None
								// accepts leading zeros, so "010" passes the check but goes into
								// the Url as "010".
								MSXECommon.Url = "http://" + TB_IPAddress_0.Text + "." + TB_IPAddress_1.Text + "." + TB_IPAddress_2.Text + "." + TB_IPAddress_3.Text + ":5555";
								MSXE1516.Url = MSXECommon.Url;
								//Get the module type on the IP address entered
								MSXECommon.GetModuleType(out module_info);
								l_ModuleInfo.Text = encoding.GetString(module_info);
								GB_SynchroLatchConfiguration.Enabled = true;
							}
							catch(Exception ex)
							{
								MessageBox.Show("SOAP connection exception occur : " + ex.Message,"Function error",MessageBoxButtons.OK, MessageBoxIcon.Warning);
							}
						}
						else
						{
							MessageBox.Show("The IP address (part 4) you enter is not valid, please try again.","IP address error",MessageBoxButtons.OK, MessageBoxIcon.Warning);
							return;
						}
					}
					else
					{
						MessageBox.Show("The IP address (part 3) you enter is not valid, please try again.","IP address error",MessageBoxButtons.OK, MessageBoxIcon.Warning);
						return;
					}
				}
				else
				{
					MessageBox.Show("The IP address (part 2) you enter is not valid, please try again.","IP address error",MessageBoxButtons.OK, MessageBoxIcon.Warning);
					return;
				}
			}
			else
			{
				MessageBox.Show("The IP address (part 1) you enter is not valid, please try again.","IP address error",MessageBoxButtons.OK, MessageBoxIcon.Warning);
			}
		}

		//*********
		// Page 2
		//*********

		private void B_StartSynchroLatch_Click(object sender, System.EventArgs e)
		{
			// 0 means success. Each later stage runs only while Status is still 0, and any other
			// value at the end triggers the stop path.
			int Status = 0;
			int ErrorCode = 0;
			uint FilterTime = 0;

			//clear the buffer for the tests
			TB_SynchroLatchHistoric.Text = "";
			DisplayText = "";
			DisplayTimeStamp = "";
			DisplaySynchroLatchCounter = "";
			L_TimeStamp.Text = "";
			L_SynchroLatchCounter.Text = "";
			//clear the interface
			for (int cptIn = 0; cptIn < 16; cptIn++)
			{
				TB_ChannelState[cptIn].BackColor = NotUsedColor;
			}
			
			//Convert datas
			TimeStamp = Convert.ToInt32(RB_TimeStampUsed.Checked);
			// Empty, non-numeric or negative text is not valid either.
			if (!UInt32.TryParse(TB_FilterTime.Text, out FilterTime) || (FilterTime > 65535))
			{
				// UInt32.TryParse here uses the default integer style, so surrounding spaces are
				// allowed, while "-1", "abc" or 70000 all end up at this message.
				MessageBox.Show("The filter time you enter is not valid, please try again.", "Filter time error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
				return;
			}
			
			//Init the log file
			if (CB_SaveInFile.Checked)
			{
				try
				{
					// Passing false overwrites an existing file. AutoFlush is set right after, so
					// each event line reaches the file as it is written.
					sw_File = new StreamWriter (TB_SaveFileName.Text, false);
				}
				catch(Exception ex)
				{
					// No file chosen, or one that cannot be written: nothing is started yet.
					MessageBox.Show("Log file exception occur : " + ex.Message,"Function error",MessageBoxButtons.OK, MessageBoxIcon.Warning);
					return;
				}
				sw_File.AutoFlush = true;
				sw_File.WriteLine("Module synchro latch initialisation :"); 
				SaveInitialisationInTextFile();
				sw_File.WriteLine("");
				// Column headers for the event lines that ClientThreadFct writes: counter, date
				// and time, then sixteen input states.
				sw_File.WriteLine("Synchro latch event cpt  ;Date       Time            ;Latched state");
				sw_File.WriteLine("                         ;                           ;Inp15 ...   Inp0");
			}

			//.Net Framework WebService (SOAP) call
			//All output ports of both connection blocs are configured as input
			try
			{
				// Blocs 0 to 7 are set up in order, and the loop ends at the first non-zero
				// status, so at most one error message is shown.
				for (ulong Bloc=0; (Bloc<8) && (Status == 0); Bloc++)
				{
					Status = MSXE1516.DigitalIOInitPortConfiguration(Bloc,0,out ErrorCode);
					if (Status != 0)
					{
                        MessageBox.Show("DigitalIOInitPortConfiguration Error : " + Status.ToString(), "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
					}
				}
			}
			catch(Exception ex)
			{
				MessageBox.Show("DigitalIOInitPortConfiguration Exception occur : " + ex.Message,"Function error",MessageBoxButtons.OK, MessageBoxIcon.Warning);
				Status = -1;
			}

			//Init the filter time
			if (Status == 0)
			{
				try
				{
					Status = MSXE1516.DigitalIOSetInputFilterTime(FilterTime, 0, 0, out ErrorCode);
					if (Status != 0)
					{
                        MessageBox.Show("DigitalIOSetInputFilterTime Error : " + Status.ToString(), "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
					}
				}
				catch(Exception ex)
				{
					MessageBox.Show("DigitalIOSetInputFilterTime Exception occur : " + ex.Message,"Function error",MessageBoxButtons.OK, MessageBoxIcon.Warning);
					Status = -1;
				}
			}
						

			//Socket connection with module
			if (Status == 0)
			{
				//Create socket connection and start a thread for receiving the datas from the module
				Client = new AsyncClientStream();
				SocketClient = null;
				SocketClient = new Socket(AddressFamily.InterNetwork, SocketType.Stream,ProtocolType.Tcp);
				//Create a big undeflow buffer because the interrupt is generated by only one word (data frame)
				SocketClient.ReceiveBufferSize = 1048576;	//1024*1024
				try
				{
					// The data stream uses port 8989 on the same address as the SOAP service.
					SocketClient.Connect(TB_IPAddress_0.Text + "." + TB_IPAddress_1.Text + "." + TB_IPAddress_2.Text + "." + TB_IPAddress_3.Text,8989);
				}
				catch(Exception ex)
				{
					MessageBox.Show("Socket connection exception occur : " + ex.Message,"Function error",MessageBoxButtons.OK, MessageBoxIcon.Warning);
					// The unconnected socket is not kept: the stop path shuts down a stored one.
					// It still closes the client and the log file.
					SocketClient.Close();
					SocketClient = null;
					B_StopSynchroLatch_Click(null, null);
					return;
				}
				//Connection block length :
				//Length of a synchro latch event (4 words if there is a time stamp and 2 words if not) * 4 bytes
				Client.SingleFramesSize = (2 + (2*TimeStamp))*4;
				Client.NbrOfFrames = 1;
				Client.Start(SocketClient);
				// The receiving thread is running before the latch is enabled below, so the stream
				// is already being read when the module starts sending events.
				ClientThread = new Thread(new ThreadStart(ClientThreadFct));
				ClientThread.Priority = ThreadPriority.Lowest;
				ClientThread.Start();
			}	
			
			//Setup the and start the synchro latch event logic
			if (Status == 0)
			{
				try
				{
					// Only when this call returns 0 does the window switch to the running state.
					Status =  MSXE1516.DigitalIOInitAndEnableSynchroLatch((ulong)TimeStamp, 0, 0, 0, out ErrorCode);
					if (Status != 0)
					{
                        MessageBox.Show("DigitalIOInitAndEnableSynchroLatch Error : " + Status.ToString(), "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
					}
					else
					{
						//display the results
						DisplayTimer.Enabled = true;
						B_StopSynchroLatch.Enabled = true;
						//Insure that the button 2 is always inactif
						B_StartSynchroLatch.Enabled = false;
						//Energic this controls only when digital io do not work
						TB_FilterTime.Enabled = false;
						RB_TimeStampUsed.Enabled = false;
						RB_TimeStampNotUsed.Enabled = false;
						CB_SaveInFile.Enabled = false;
						B_SelectFile.Enabled = false;
						B_LoadInitialisation.Enabled = false;
						TB_SaveFileName.Enabled = false;
					}
				}
				catch(Exception ex)
				{
					MessageBox.Show("DigitalIOInitAndEnableSynchroLatch Exception occur : " + ex.Message,"Function error",MessageBoxButtons.OK, MessageBoxIcon.Warning);
					Status = -1;
				}
			}
			
			// For a failed start the stop button is still disabled, so the stop path closes the
			// client, socket and log file but skips the module release calls.
			if (Status != 0)
			{
				B_StopSynchroLatch_Click(null, null); 
			}
		}
		/// <summary>
		/// Can be called whether or not anything is running: each teardown step checks for null or
		/// the stop button's state. It is called by the connect button, by the window closing and
		/// by a failed start.
		/// </summary>
		private void B_StopSynchroLatch_Click(object sender, System.EventArgs e)
		{
			int Status = 0;
			int ErrorCode = 0;

			DisplayTimer.Enabled = false;

			if (Client != null)
			{
				//Stop the client thread
				Client.Stoop();
				// The receiving thread ends once ReadData returns null. It is waited for, so
				// that it never reads a cleared Client or writes to a closed log file.
				if (ClientThread != null) ClientThread.Join();
				Client = null;
			}
			if (SocketClient != null)
			{
				//Close the socket connection
				SocketClient.Shutdown(SocketShutdown.Both);
				SocketClient.Close();
				SocketClient = null;
				GC.Collect();
			}

			//Control software-state instead of ip-address to avoid errors during unallocation 
			if (B_StopSynchroLatch.Enabled)
			{
				//Set the filtertime to 0ns
				try
				{
					// A filter time of 0 turns the filter off, as the configuration label states.
					Status = MSXE1516.DigitalIOSetInputFilterTime(0, 0, 0, out ErrorCode);
					if (Status != 0)
					{
                        MessageBox.Show("DigitalIOSetInputFilterTime Error : " + Status.ToString(), "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
					}
				}
				catch(Exception ex)
				{
					MessageBox.Show("DigitalIOSetInputFilterTime Exception occur : " + ex.Message,"Function error",MessageBoxButtons.OK, MessageBoxIcon.Warning);
				}
				//Release the synchro latch
				try
				{
					// Runs even when the filter reset failed, so the latch is always asked to
					// release during an active run.
					Status = MSXE1516.DigitalIODisableAndReleaseSynchroLatch(0, out ErrorCode);
					if (Status != 0)
					{
                        MessageBox.Show("DigitalIODisableAndReleaseSynchroLatch Error : " + Status.ToString(), "Function error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
					}
				}
				catch(Exception ex)
				{
					MessageBox.Show("DigitalIODisableAndReleaseSynchroLatch Exception occur : " + ex.Message,"Function error",MessageBoxButtons.OK, MessageBoxIcon.Warning);
				}
			}

			//Close the log file
			if (CB_SaveInFile.Checked && sw_File!= null)
			{
				// The checkbox is locked during a run, so it has the same state as when the file
				// was opened at start.
				sw_File.Close();   
				sw_File = null;
			}

			// Returns the controls to the idle state; the configuration group itself stays as the
			// last connect left it.
			B_StopSynchroLatch.Enabled = false;
			B_StartSynchroLatch.Enabled = true;
			TB_FilterTime.Enabled = true;
			RB_TimeStampUsed.Enabled = true;
			RB_TimeStampNotUsed.Enabled = true;
			CB_SaveInFile.Enabled = true;
			B_SelectFile.Enabled = true;
			B_LoadInitialisation.Enabled = true;
			TB_SaveFileName.Enabled = true;
		}

		//********************************************************
		// Thread function for the reception of the synchro latch
		//	events of the MSX-E1516 module
		//********************************************************
		private void ClientThreadFct()
		{
			//local variable
			byte[] Data;
			// Stays 0 without time stamps. It becomes 8 with them, which puts the latched word at
			// 12 instead of 4.
			int  DataOffset = 0;
			// Starts again at 0 for each run. The historic line shows the count before the
			// increment and the counter label shows it after, so the first event is listed as 0
			// while the label reads 1.
			ulong SynchroLatchEventCounter = 0;
			ulong ulTimeStampHigh = 0;
			ulong ulTimeStampLow = 0;
			
			//Read out all datas from the MSX-E1516 module, one loop corresponds to one sinchro latch event
			while ((Data = Client.ReadData()) != null)
			{
				//test synchro latch event flag bit (bit 30 of the first word after the time stamp)
				if (((TimeStamp == 0) && ((BitConverter.ToUInt32(Data,0)&0x40000000) != 0)) || ((TimeStamp != 0) && ((BitConverter.ToUInt32(Data,8)&0x40000000) != 0)))
				{
					string LatchedState;
					string ScreenInformation = "Latched state event " + SynchroLatchEventCounter.ToString() + ": ";
					// The log pads the count to three digits, so 7 becomes "007".
					string FileInformation="Latched state event " + SynchroLatchEventCounter.ToString("000") + ": ";
					SynchroLatchEventCounter++;
					DisplaySynchroLatchCounter = SynchroLatchEventCounter.ToString();
					//if time stamp used :
					if (TimeStamp != 0)
					{
						// Seconds since 1970 are at offset 0, and the sub-second value split by
						// ConvertFromTime_T is at offset 4.
						ulTimeStampHigh = BitConverter.ToUInt32(Data,0);			
						ulTimeStampLow  = BitConverter.ToUInt32(Data,4);
						DataOffset = 8;	
						DisplayTimeStamp = ConvertFromTime_T(ulTimeStampHigh, ulTimeStampLow);
						ScreenInformation += DisplayTimeStamp;
					}
					DisplayLatchedState = BitConverter.ToUInt32(Data,DataOffset+4);
					//display latch information
					vConvertSynchroLatchInfos(DisplayLatchedState,out LatchedState);
					// Without time stamps, DisplayTimeStamp is empty, so the log line holds two
					// adjacent semicolons between the counter and the states.
					FileInformation += ';' +  DisplayTimeStamp + ';' + LatchedState;
					ScreenInformation = ScreenInformation + Environment.NewLine + "Latched state: " + LatchedState;
					//write event in buffer
					DisplayText = DisplayText + ScreenInformation + Environment.NewLine;
					//write event in file
					if (CB_SaveInFile.Checked)
					{
						// sw_File was opened at start only when the checkbox was checked, and the
						// checkbox cannot change during a run.
						sw_File.WriteLine(FileInformation);
					}
				}
			}
		}
		private void DisplayTimer_Tick(object sender, System.EventArgs e)
		{
			// The whole accumulated text is copied each tick; moving the caret to the end and
			// scrolling keeps the newest event in view.
			TB_SynchroLatchHistoric.Text = DisplayText;
			TB_SynchroLatchHistoric.SelectionStart = TB_SynchroLatchHistoric.Text.Length;
			TB_SynchroLatchHistoric.ScrollToCaret();
			L_TimeStamp.Text  = DisplayTimeStamp;
			L_SynchroLatchCounter.Text  = DisplaySynchroLatchCounter;
			//the indicators show the last latched state, once one came
			if (DisplaySynchroLatchCounter != "")
			{
				string LatchedState;
				// Repaints the sixteen indicators on the form's thread; the string output is not
				// used here.
				vConvertSynchroLatchInfos(DisplayLatchedState, out LatchedState);
			}
		}
		private void B_SelectFile_Click(object sender, System.EventArgs e)
		{
			// The dialog opens on the current log name, and cancelling keeps that name unchanged.
			OPF_SaveFile.FileName = TB_SaveFileName.Text;
			OPF_SaveFile.Title = "Create file"; 
			OPF_SaveFile.InitialDirectory = ".";
			OPF_SaveFile.Filter = "Text file | *.txt"; 
			if (OPF_SaveFile.ShowDialog() == DialogResult.OK)
			{
				TB_SaveFileName.Text = OPF_SaveFile.FileName;
			}
		}

		private void B_LoadInitialisation_Click(object sender, System.EventArgs e)
		{
			OPF_SelectFile.InitialDirectory = ".";
			// Setting FileName to "*.ini" shows that pattern in the name box when the dialog
			// opens.
			OPF_SelectFile.FileName =  "*.ini";
			OPF_SelectFile.Filter =  "INI file | *.ini";
			if (OPF_SelectFile.ShowDialog() == DialogResult.OK)
			{
				LoadInitialisation(OPF_SelectFile.FileName);
			}
		}

		private void B_SaveInitialisation_Click(object sender, System.EventArgs e)
		{
			// Shares OPF_SaveFile with the log file selection, so its FileName starts as whatever
			// that dialog last held.
			OPF_SaveFile.InitialDirectory = ".";
			OPF_SaveFile.Filter = "INI file | *.ini";
			if (OPF_SaveFile.ShowDialog() == DialogResult.OK)
			{
				SaveInitialisation(OPF_SaveFile.FileName);
			}
		}
	}
}
