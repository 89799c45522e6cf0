namespace Interface_ConradRelay
{
    partial class ConradRelay_MainPanel
    {
        ///<summary> 
        ///Erforderliche Designervariable.
        ///</summary>
        private System.ComponentModel.IContainer components = null;

        ///<summary> 
        ///Verwendete Ressourcen bereinigen.
        ///</summary>
        ///<param name="disposing">True, wenn verwaltete Ressourcen gelöscht werden sollen; andernfalls False.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Vom Komponenten-Designer generierter Code

        ///<summary> 
        ///Erforderliche Methode für die Designerunterstützung. 
        ///Der Inhalt der Methode darf nicht mit dem Code-Editor geändert werden.
        ///</summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.ledOnline = new InterfacesAndClasses.LED();
            this.labelPort = new System.Windows.Forms.Label();
            this.checkBoxLog = new System.Windows.Forms.CheckBox();
            this.listViewRelais = new System.Windows.Forms.ListView();
            this.columnName = new System.Windows.Forms.ColumnHeader();
            this.columnAddress = new System.Windows.Forms.ColumnHeader();
            this.columnState = new System.Windows.Forms.ColumnHeader();
            this.listBoxLog = new System.Windows.Forms.ListBox();
            this.timerSend = new System.Windows.Forms.Timer(this.components);
            this.SuspendLayout();
            // 
            // ledOnline
            // 
            this.ledOnline.LEDColor = System.Drawing.Color.Lime;
            this.ledOnline.LEDText = "Online";
            this.ledOnline.Location = new System.Drawing.Point(3, 3);
            this.ledOnline.Name = "ledOnline";
            this.ledOnline.Size = new System.Drawing.Size(80, 16);
            this.ledOnline.TabIndex = 0;
            // 
            // labelPort
            // 
            this.labelPort.AutoSize = true;
            this.labelPort.Location = new System.Drawing.Point(90, 4);
            this.labelPort.Name = "labelPort";
            this.labelPort.Size = new System.Drawing.Size(0, 13);
            this.labelPort.TabIndex = 1;
            // 
            // checkBoxLog
            // 
            this.checkBoxLog.AutoSize = true;
            this.checkBoxLog.Location = new System.Drawing.Point(560, 3);
            this.checkBoxLog.Name = "checkBoxLog";
            this.checkBoxLog.Size = new System.Drawing.Size(44, 17);
            this.checkBoxLog.TabIndex = 2;
            this.checkBoxLog.Text = "Log";
            this.checkBoxLog.UseVisualStyleBackColor = true;
            // 
            // listViewRelais
            // 
            this.listViewRelais.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.columnName,
            this.columnAddress,
            this.columnState});
            this.listViewRelais.FullRowSelect = true;
            this.listViewRelais.GridLines = true;
            this.listViewRelais.Location = new System.Drawing.Point(3, 24);
            this.listViewRelais.Name = "listViewRelais";
            this.listViewRelais.Size = new System.Drawing.Size(300, 133);
            this.listViewRelais.TabIndex = 3;
            this.listViewRelais.UseCompatibleStateImageBehavior = false;
            this.listViewRelais.View = System.Windows.Forms.View.Details;
            // 
            // columnName
            // 
            this.columnName.Text = "Relay";
            this.columnName.Width = 150;
            // 
            // columnAddress
            // 
            this.columnAddress.Text = "Channel";
            this.columnAddress.Width = 70;
            // 
            // columnState
            // 
            this.columnState.Text = "State";
            this.columnState.Width = 60;
            // 
            // listBoxLog
            // 
            this.listBoxLog.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.listBoxLog.Font = new System.Drawing.Font("Courier New", 8F);
            this.listBoxLog.HorizontalScrollbar = true;
            this.listBoxLog.IntegralHeight = false;
            this.listBoxLog.Location = new System.Drawing.Point(309, 24);
            this.listBoxLog.Name = "listBoxLog";
            this.listBoxLog.Size = new System.Drawing.Size(338, 133);
            this.listBoxLog.TabIndex = 4;
            // 
            // timerSend
            // 
            this.timerSend.Interval = 500;
            this.timerSend.Tick += new System.EventHandler(this.timerSend_Tick);
            // 
            // ConradRelay_MainPanel
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit;
            this.Controls.Add(this.ledOnline);
            this.Controls.Add(this.labelPort);
            this.Controls.Add(this.checkBoxLog);
            this.Controls.Add(this.listViewRelais);
            this.Controls.Add(this.listBoxLog);
            this.Name = "ConradRelay_MainPanel";
            this.Size = new System.Drawing.Size(650, 160);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        /// <summary>
        /// On while the serial port is open.
        /// </summary>
        private InterfacesAndClasses.LED ledOnline;

        /// <summary>
        /// The port and baud rate in use.
        /// </summary>
        private System.Windows.Forms.Label labelPort;

        /// <summary>
        /// While ticked, each frame received is written to the log list.
        /// </summary>
        private System.Windows.Forms.CheckBox checkBoxLog;

        /// <summary>
        /// The relays of the interface: name, channel and the state the card reported.
        /// </summary>
        private System.Windows.Forms.ListView listViewRelais;
        private System.Windows.Forms.ColumnHeader columnName;
        private System.Windows.Forms.ColumnHeader columnAddress;
        private System.Windows.Forms.ColumnHeader columnState;

        private System.Windows.Forms.ListBox listBoxLog;

        /// <summary>
        /// Sends the pending switch commands every half second.
        /// </summary>
        private System.Windows.Forms.Timer timerSend;

    }
}
