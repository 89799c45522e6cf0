/*
 * Builds the panel's labels, buttons, LEDs and timers, wires their event handlers, and adds them
 * to the control while layout is suspended.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using InterfacesAndClasses;
using System.Windows.Forms;

namespace Interface_RalneTo
{
	public partial class bradeTix_4D : System.Windows.Forms.UserControl
	{
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(bradeTix_4D));
			this.backgroundModule = new InterfacesAndClasses.ModulBackground();
			this.listLabel = new System.Windows.Forms.Label();
			this.ipLabel = new System.Windows.Forms.Label();
			this.hardwareLabel = new System.Windows.Forms.Label();
			this.entryNameLabel = new System.Windows.Forms.Label();
			this.upButton = new System.Windows.Forms.Button();
			this.downButton = new System.Windows.Forms.Button();
			this.leftButton = new System.Windows.Forms.Button();
			this.rightButton = new System.Windows.Forms.Button();
			this.uploadButton = new System.Windows.Forms.Button();
			this.refreshButton = new System.Windows.Forms.Button();
			this.statusLabel = new System.Windows.Forms.Label();
			this.powerLed = new InterfacesAndClasses.LED();
			this.networkLed = new InterfacesAndClasses.LED();
			this.keyTimer = new System.Windows.Forms.Timer(this.components);
			this.proximityTimer = new System.Windows.Forms.Timer(this.components);
			this.position3Timer = new System.Windows.Forms.Timer(this.components);
			this.lightTimer = new System.Windows.Forms.Timer(this.components);
			this.hostTextBox = new System.Windows.Forms.TextBox();
			this.autoPlayCheck = new System.Windows.Forms.CheckBox();
			this.scriptTextBox = new System.Windows.Forms.TextBox();
			this.panelImages = new System.Windows.Forms.ImageList(this.components);
			this.iconImages = new System.Windows.Forms.ImageList(this.components);
			this.syncTimer = new System.Windows.Forms.Timer(this.components);
			this.uploadTimer = new System.Windows.Forms.Timer(this.components);
			this.sceneLed = new InterfacesAndClasses.LED();
			this.previewBox = new System.Windows.Forms.PictureBox();
			this.slideTimer = new System.Windows.Forms.Timer(this.components);
			this.alarmLed = new InterfacesAndClasses.LED();
			this.pollTimer = new System.Windows.Forms.Timer(this.components);
			this.retryTimer = new System.Windows.Forms.Timer(this.components);
			this.clockTimer = new System.Windows.Forms.Timer(this.components);
			this.idleTimer = new System.Windows.Forms.Timer(this.components);
			this.helpLink = new System.Windows.Forms.LinkLabel();
			this.keyLed = new InterfacesAndClasses.LED();
			this.proximityLed = new InterfacesAndClasses.LED();
			this.motionLed = new InterfacesAndClasses.LED();
			this.lightLed = new InterfacesAndClasses.LED();
			this.i2cLed = new InterfacesAndClasses.LED();
			((System.ComponentModel.ISupportInitialize)(this.previewBox)).BeginInit();
			this.SuspendLayout();
			// 
			// backgroundModule
			// 
			this.backgroundModule.Dock = System.Windows.Forms.DockStyle.Fill;
			this.backgroundModule.HouseBase = true;
			this.backgroundModule.Location = new System.Drawing.Point(0, 0);
			this.backgroundModule.Name = "modulBackground1";
			this.backgroundModule.Paneltype = InterfacesAndClasses.ModulBackground.EPaneltype.Switch4D;
			this.backgroundModule.Size = new System.Drawing.Size(830, 198);
			this.backgroundModule.TabIndex = 1;
			// 
			// listLabel
			// 
			this.listLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.listLabel.Location = new System.Drawing.Point(579, 67);
			this.listLabel.Name = "IP2";
			this.listLabel.Size = new System.Drawing.Size(217, 116);
			this.listLabel.TabIndex = 34;
			this.listLabel.Text = "IP2";
			this.listLabel.Click += new System.EventHandler(this.ShowInfoMessage);
			// 
			// ipLabel
			// 
			this.ipLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.ipLabel.Location = new System.Drawing.Point(579, 37);
			this.ipLabel.Name = "IP1";
			this.ipLabel.Size = new System.Drawing.Size(216, 27);
			this.ipLabel.TabIndex = 33;
			this.ipLabel.Text = "IP1";
			// 
			// hardwareLabel
			// 
			this.hardwareLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 6.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.hardwareLabel.Location = new System.Drawing.Point(579, 18);
			this.hardwareLabel.Name = "HW";
			this.hardwareLabel.Size = new System.Drawing.Size(215, 15);
			this.hardwareLabel.TabIndex = 32;
			this.hardwareLabel.Text = "HW not available";
			// 
			// entryNameLabel
			// 
			this.entryNameLabel.BackColor = System.Drawing.Color.Silver;
			this.entryNameLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.entryNameLabel.Location = new System.Drawing.Point(100, 11);
			this.entryNameLabel.Name = "label5";
			this.entryNameLabel.Size = new System.Drawing.Size(400, 15);
			this.entryNameLabel.TabIndex = 35;
			this.entryNameLabel.Text = "XTEN-17 Switch 4D";
			// 
			// upButton
			// 
			this.upButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(64)))), ((int)(((byte)(64)))), ((int)(((byte)(64)))));
			this.upButton.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
			this.upButton.Location = new System.Drawing.Point(271, 56);
			this.upButton.Name = "btNo1";
			this.upButton.Size = new System.Drawing.Size(33, 46);
			this.upButton.TabIndex = 37;
			this.upButton.UseVisualStyleBackColor = false;
			this.upButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.HandlePressPosition2);
			this.upButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.HandleReleasePosition2);
			// 
			// downButton
			// 
			this.downButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(64)))), ((int)(((byte)(64)))), ((int)(((byte)(64)))));
			this.downButton.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
			this.downButton.Location = new System.Drawing.Point(271, 102);
			this.downButton.Name = "btNo2";
			this.downButton.Size = new System.Drawing.Size(33, 46);
			this.downButton.TabIndex = 38;
			this.downButton.UseVisualStyleBackColor = false;
			this.downButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.HandlePressPosition4);
			this.downButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.HandleReleasePosition4);
			// 
			// leftButton
			// 
			this.leftButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(64)))), ((int)(((byte)(64)))), ((int)(((byte)(64)))));
			this.leftButton.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
			this.leftButton.Location = new System.Drawing.Point(142, 102);
			this.leftButton.Name = "btNo3";
			this.leftButton.Size = new System.Drawing.Size(35, 46);
			this.leftButton.TabIndex = 40;
			this.leftButton.UseVisualStyleBackColor = false;
			this.leftButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.HandlePressPosition3);
			this.leftButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.HandleReleasePosition3);
			// 
			// rightButton
			// 
			this.rightButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(64)))), ((int)(((byte)(64)))), ((int)(((byte)(64)))));
			this.rightButton.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
			this.rightButton.Location = new System.Drawing.Point(142, 56);
			this.rightButton.Name = "btNo4";
			this.rightButton.Size = new System.Drawing.Size(35, 46);
			this.rightButton.TabIndex = 39;
			this.rightButton.UseVisualStyleBackColor = false;
			this.rightButton.MouseDown += new System.Windows.Forms.MouseEventHandler(this.HandlePressPosition1);
			this.rightButton.MouseUp += new System.Windows.Forms.MouseEventHandler(this.HandleReleasePosition1);
			// 
			// uploadButton
			// 
			this.uploadButton.BackColor = System.Drawing.Color.Gray;
			this.uploadButton.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
			this.uploadButton.Location = new System.Drawing.Point(271, 91);
			this.uploadButton.Name = "btUp";
			this.uploadButton.Size = new System.Drawing.Size(25, 21);
			this.uploadButton.TabIndex = 41;
			this.uploadButton.UseVisualStyleBackColor = false;
			this.uploadButton.Click += new System.EventHandler(this.HandleStartup);
			// 
			// refreshButton
			// 
			this.refreshButton.BackColor = System.Drawing.Color.Gray;
			this.refreshButton.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
			this.refreshButton.Location = new System.Drawing.Point(152, 91);
			this.refreshButton.Name = "btDn";
			this.refreshButton.Size = new System.Drawing.Size(25, 21);
			this.refreshButton.TabIndex = 42;
			this.refreshButton.UseVisualStyleBackColor = false;
			this.refreshButton.Click += new System.EventHandler(this.HandleRefresh);
			// 
			// statusLabel
			// 
			this.statusLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.statusLabel.Location = new System.Drawing.Point(330, 37);
			this.statusLabel.Name = "label2";
			this.statusLabel.Size = new System.Drawing.Size(155, 75);
			this.statusLabel.TabIndex = 43;
			// 
			// powerLed
			// 
			this.powerLed.Font = new System.Drawing.Font("Microsoft Sans Serif", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.powerLed.LEDColor = System.Drawing.Color.FromArgb(((int)(((byte)(128)))), ((int)(((byte)(255)))), ((int)(((byte)(128)))));
			this.powerLed.LEDFont = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.powerLed.LEDText = "SET";
			this.powerLed.LEDValue = false;
			this.powerLed.Location = new System.Drawing.Point(107, 72);
			this.powerLed.Margin = new System.Windows.Forms.Padding(0);
			this.powerLed.Name = "Set";
			this.powerLed.Size = new System.Drawing.Size(16, 16);
			this.powerLed.TabIndex = 69;
			this.powerLed.Tooltip = "";
			// 
			// networkLed
			// 
			this.networkLed.Font = new System.Drawing.Font("Microsoft Sans Serif", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.networkLed.LEDColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(128)))), ((int)(((byte)(0)))));
			this.networkLed.LEDFont = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.networkLed.LEDText = "RESET";
			this.networkLed.LEDValue = false;
			this.networkLed.Location = new System.Drawing.Point(107, 112);
			this.networkLed.Margin = new System.Windows.Forms.Padding(0);
			this.networkLed.Name = "Reset";
			this.networkLed.Size = new System.Drawing.Size(16, 16);
			this.networkLed.TabIndex = 68;
			this.networkLed.Tooltip = "";
			// 
			// keyTimer
			// 
			this.keyTimer.Tick += new System.EventHandler(this.OnPosition1RepeatTick);
			// 
			// proximityTimer
			// 
			this.proximityTimer.Tick += new System.EventHandler(this.OnPosition2RepeatTick);
			// 
			// position3Timer
			// 
			this.position3Timer.Tick += new System.EventHandler(this.OnPosition3RepeatTick);
			// 
			// lightTimer
			// 
			this.lightTimer.Tick += new System.EventHandler(this.OnPosition4RepeatTick);
			// 
			// hostTextBox
			// 
			this.hostTextBox.Location = new System.Drawing.Point(142, 33);
			this.hostTextBox.Name = "TB_ID";
			this.hostTextBox.Size = new System.Drawing.Size(35, 20);
			this.hostTextBox.TabIndex = 70;
			// 
			// autoPlayCheck
			// 
			this.autoPlayCheck.AutoSize = true;
			this.autoPlayCheck.BackColor = System.Drawing.Color.Gainsboro;
			this.autoPlayCheck.Location = new System.Drawing.Point(402, 158);
			this.autoPlayCheck.Name = "Read";
			this.autoPlayCheck.Size = new System.Drawing.Size(86, 17);
			this.autoPlayCheck.TabIndex = 72;
			this.autoPlayCheck.Text = "Read Values";
			this.autoPlayCheck.UseVisualStyleBackColor = false;
			// 
			// scriptTextBox
			// 
			this.scriptTextBox.Location = new System.Drawing.Point(177, 33);
			this.scriptTextBox.Name = "IP3";
			this.scriptTextBox.Size = new System.Drawing.Size(144, 20);
			this.scriptTextBox.TabIndex = 73;
			// 
			// panelImages
			// 
			this.panelImages.ImageStream = ((System.Windows.Forms.ImageListStreamer)(resources.GetObject("Img_On.ImageStream")));
			this.panelImages.TransparentColor = System.Drawing.Color.Transparent;
			// The images are not in the tree: blank placeholders stand in.
			if (this.panelImages.Images.Count == 0) this.panelImages.Images.AddRange(Enumerable.Repeat<System.Drawing.Image>(new System.Drawing.Bitmap(16, 16), 32).ToArray());
			this.panelImages.Images.SetKeyName(0, "");
			this.panelImages.Images.SetKeyName(1, "");
			this.panelImages.Images.SetKeyName(2, "");
			this.panelImages.Images.SetKeyName(3, "");
			this.panelImages.Images.SetKeyName(4, "");
			this.panelImages.Images.SetKeyName(5, "");
			this.panelImages.Images.SetKeyName(6, "");
			this.panelImages.Images.SetKeyName(7, "");
			this.panelImages.Images.SetKeyName(8, "");
			this.panelImages.Images.SetKeyName(9, "");
			this.panelImages.Images.SetKeyName(10, "");
			this.panelImages.Images.SetKeyName(11, "");
			this.panelImages.Images.SetKeyName(12, "");
			this.panelImages.Images.SetKeyName(13, "");
			this.panelImages.Images.SetKeyName(14, "");
			this.panelImages.Images.SetKeyName(15, "");
			this.panelImages.Images.SetKeyName(16, "");
			this.panelImages.Images.SetKeyName(17, "");
			this.panelImages.Images.SetKeyName(18, "");
			this.panelImages.Images.SetKeyName(19, "");
			this.panelImages.Images.SetKeyName(20, "");
			this.panelImages.Images.SetKeyName(21, "");
			this.panelImages.Images.SetKeyName(22, "");
			this.panelImages.Images.SetKeyName(23, "");
			this.panelImages.Images.SetKeyName(24, "");
			this.panelImages.Images.SetKeyName(25, "");
			this.panelImages.Images.SetKeyName(26, "");
			this.panelImages.Images.SetKeyName(27, "");
			this.panelImages.Images.SetKeyName(28, "");
			this.panelImages.Images.SetKeyName(29, "");
			this.panelImages.Images.SetKeyName(30, "");
			this.panelImages.Images.SetKeyName(31, "");
			// 
			// iconImages
			// 
			this.iconImages.ImageStream = ((System.Windows.Forms.ImageListStreamer)(resources.GetObject("Img_Off.ImageStream")));
			this.iconImages.TransparentColor = System.Drawing.Color.Transparent;
			// The images are not in the tree: blank placeholders stand in.
			if (this.iconImages.Images.Count == 0) this.iconImages.Images.AddRange(Enumerable.Repeat<System.Drawing.Image>(new System.Drawing.Bitmap(16, 16), 36).ToArray());
			this.iconImages.Images.SetKeyName(0, "");
			this.iconImages.Images.SetKeyName(1, "");
			this.iconImages.Images.SetKeyName(2, "");
			this.iconImages.Images.SetKeyName(3, "");
			this.iconImages.Images.SetKeyName(4, "");
			this.iconImages.Images.SetKeyName(5, "");
			this.iconImages.Images.SetKeyName(6, "");
			this.iconImages.Images.SetKeyName(7, "");
			this.iconImages.Images.SetKeyName(8, "");
			this.iconImages.Images.SetKeyName(9, "");
			this.iconImages.Images.SetKeyName(10, "");
			this.iconImages.Images.SetKeyName(11, "");
			this.iconImages.Images.SetKeyName(12, "");
			this.iconImages.Images.SetKeyName(13, "");
			this.iconImages.Images.SetKeyName(14, "");
			this.iconImages.Images.SetKeyName(15, "");
			this.iconImages.Images.SetKeyName(16, "");
			this.iconImages.Images.SetKeyName(17, "");
			this.iconImages.Images.SetKeyName(18, "");
			this.iconImages.Images.SetKeyName(19, "");
			this.iconImages.Images.SetKeyName(20, "");
			this.iconImages.Images.SetKeyName(21, "");
			this.iconImages.Images.SetKeyName(22, "");
			this.iconImages.Images.SetKeyName(23, "");
			this.iconImages.Images.SetKeyName(24, "");
			this.iconImages.Images.SetKeyName(25, "");
			this.iconImages.Images.SetKeyName(26, "");
			this.iconImages.Images.SetKeyName(27, "");
			this.iconImages.Images.SetKeyName(28, "");
			this.iconImages.Images.SetKeyName(29, "");
			this.iconImages.Images.SetKeyName(30, "");
			this.iconImages.Images.SetKeyName(31, "");
			this.iconImages.Images.SetKeyName(32, "");
			this.iconImages.Images.SetKeyName(33, "");
			this.iconImages.Images.SetKeyName(34, "");
			this.iconImages.Images.SetKeyName(35, "");
			// 
			// syncTimer
			// 
			this.syncTimer.Tick += new System.EventHandler(this.HandleHidePanel);
			// 
			// uploadTimer
			// 
			this.uploadTimer.Tick += new System.EventHandler(this.CheckFallbackPanel);
			// 
			// sceneLed
			// 
			this.sceneLed.LEDColor = System.Drawing.Color.Lime;
			this.sceneLed.LEDFont = new System.Drawing.Font("Microsoft Sans Serif", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.sceneLed.LEDText = "ERR";
			this.sceneLed.LEDValue = false;
			this.sceneLed.Location = new System.Drawing.Point(267, 151);
			this.sceneLed.Margin = new System.Windows.Forms.Padding(0);
			this.sceneLed.Name = "error";
			this.sceneLed.Size = new System.Drawing.Size(37, 19);
			this.sceneLed.TabIndex = 74;
			this.sceneLed.Tooltip = "";
			// 
			// previewBox
			// 
			this.previewBox.BackColor = System.Drawing.Color.Black;
			this.previewBox.Location = new System.Drawing.Point(180, 56);
			this.previewBox.Name = "linkIn";
			this.previewBox.Size = new System.Drawing.Size(88, 92);
			this.previewBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
			this.previewBox.TabIndex = 36;
			this.previewBox.TabStop = false;
			// 
			// slideTimer
			// 
			this.slideTimer.Interval = 1000;
			this.slideTimer.Tick += new System.EventHandler(this.SuspendPlayback);
			// 
			// alarmLed
			// 
			this.alarmLed.LEDColor = System.Drawing.Color.Lime;
			this.alarmLed.LEDFont = new System.Drawing.Font("Microsoft Sans Serif", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.alarmLed.LEDText = "OK";
			this.alarmLed.LEDValue = false;
			this.alarmLed.Location = new System.Drawing.Point(215, 151);
			this.alarmLed.Margin = new System.Windows.Forms.Padding(0);
			this.alarmLed.Name = "Success";
			this.alarmLed.Size = new System.Drawing.Size(43, 19);
			this.alarmLed.TabIndex = 75;
			this.alarmLed.Tooltip = "";
			// 
			// pollTimer
			// 
			this.pollTimer.Tick += new System.EventHandler(this.OnMessageTimerTick);
			// 
			// retryTimer
			// 
			this.retryTimer.Tick += new System.EventHandler(this.OnRetryTimerTick);
			// 
			// clockTimer
			// 
			this.clockTimer.Tick += new System.EventHandler(this.OnAudioTimerTick);
			// 
			// idleTimer
			// 
			this.idleTimer.Tick += new System.EventHandler(this.OnBlinkTimerTick);
			// 
			// helpLink
			// 
			this.helpLink.AutoSize = true;
			this.helpLink.BackColor = System.Drawing.Color.Gainsboro;
			this.helpLink.Location = new System.Drawing.Point(340, 152);
			this.helpLink.Name = "LB_UIN";
			this.helpLink.Size = new System.Drawing.Size(44, 13);
			this.helpLink.TabIndex = 76;
			this.helpLink.TabStop = true;
			this.helpLink.Text = "HW detection";
			this.helpLink.LinkClicked += new System.Windows.Forms.LinkLabelLinkClickedEventHandler(this.switchPanel_Banner_LinkClicked);
			// 
			// keyLed
			// 
			this.keyLed.LEDColor = System.Drawing.Color.Red;
			this.keyLed.LEDFont = new System.Drawing.Font("Microsoft Sans Serif", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.keyLed.LEDText = "RESETIN";
			this.keyLed.LEDValue = false;
			this.keyLed.Location = new System.Drawing.Point(142, 152);
			this.keyLed.Margin = new System.Windows.Forms.Padding(0);
			this.keyLed.Name = "LB_RESETIN";
			this.keyLed.Size = new System.Drawing.Size(43, 19);
			this.keyLed.TabIndex = 77;
			this.keyLed.Tooltip = "";
			// 
			// proximityLed
			// 
			this.proximityLed.LEDColor = System.Drawing.Color.Aqua;
			this.proximityLed.LEDFont = new System.Drawing.Font("Microsoft Sans Serif", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.proximityLed.LEDText = "SETIN";
			this.proximityLed.LEDValue = false;
			this.proximityLed.Location = new System.Drawing.Point(331, 117);
			this.proximityLed.Margin = new System.Windows.Forms.Padding(0);
			this.proximityLed.Name = "LB_SETIN";
			this.proximityLed.Size = new System.Drawing.Size(37, 19);
			this.proximityLed.TabIndex = 78;
			this.proximityLed.Tooltip = "";
			// 
			// motionLed
			// 
			this.motionLed.LEDColor = System.Drawing.Color.Aqua;
			this.motionLed.LEDFont = new System.Drawing.Font("Microsoft Sans Serif", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.motionLed.LEDText = "Down";
			this.motionLed.LEDValue = false;
			this.motionLed.Location = new System.Drawing.Point(370, 117);
			this.motionLed.Margin = new System.Windows.Forms.Padding(0);
			this.motionLed.Name = "LB_DOWN";
			this.motionLed.Size = new System.Drawing.Size(37, 19);
			this.motionLed.TabIndex = 79;
			this.motionLed.Tooltip = "";
			// 
			// lightLed
			// 
			this.lightLed.LEDColor = System.Drawing.Color.Aqua;
			this.lightLed.LEDFont = new System.Drawing.Font("Microsoft Sans Serif", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lightLed.LEDText = "Up";
			this.lightLed.LEDValue = false;
			this.lightLed.Location = new System.Drawing.Point(410, 117);
			this.lightLed.Margin = new System.Windows.Forms.Padding(0);
			this.lightLed.Name = "LB_UP";
			this.lightLed.Size = new System.Drawing.Size(37, 19);
			this.lightLed.TabIndex = 80;
			this.lightLed.Tooltip = "";
			// 
			// i2cLed
			// 
			this.i2cLed.LEDColor = System.Drawing.Color.Aqua;
			this.i2cLed.LEDFont = new System.Drawing.Font("Microsoft Sans Serif", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.i2cLed.LEDText = "Right";
			this.i2cLed.LEDValue = false;
			this.i2cLed.Location = new System.Drawing.Point(448, 117);
			this.i2cLed.Margin = new System.Windows.Forms.Padding(0);
			this.i2cLed.Name = "LB_RIGHT";
			this.i2cLed.Size = new System.Drawing.Size(37, 19);
			this.i2cLed.TabIndex = 81;
			this.i2cLed.Tooltip = "";
			// 
			// bradeTix_4D
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.BackColor = System.Drawing.Color.White;
			this.Controls.Add(this.i2cLed);
			this.Controls.Add(this.lightLed);
			this.Controls.Add(this.motionLed);
			this.Controls.Add(this.proximityLed);
			this.Controls.Add(this.keyLed);
			this.Controls.Add(this.helpLink);
			this.Controls.Add(this.alarmLed);
			this.Controls.Add(this.sceneLed);
			this.Controls.Add(this.scriptTextBox);
			this.Controls.Add(this.previewBox);
			this.Controls.Add(this.autoPlayCheck);
			this.Controls.Add(this.hostTextBox);
			this.Controls.Add(this.powerLed);
			this.Controls.Add(this.networkLed);
			this.Controls.Add(this.statusLabel);
			this.Controls.Add(this.refreshButton);
			this.Controls.Add(this.uploadButton);
			this.Controls.Add(this.leftButton);
			this.Controls.Add(this.rightButton);
			this.Controls.Add(this.downButton);
			this.Controls.Add(this.upButton);
			this.Controls.Add(this.entryNameLabel);
			this.Controls.Add(this.listLabel);
			this.Controls.Add(this.ipLabel);
			this.Controls.Add(this.hardwareLabel);
			this.Controls.Add(this.backgroundModule);
			this.Name = "bradeTix_4D";
			this.Size = new System.Drawing.Size(830, 198);
			((System.ComponentModel.ISupportInitialize)(this.previewBox)).EndInit();
			this.ResumeLayout(false);
			this.PerformLayout();

		}
	}
}
