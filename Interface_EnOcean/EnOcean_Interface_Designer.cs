namespace Interface_EnOcean
{
    partial class EnOcean_Interface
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
            this.ledOnline = new InterfacesAndClasses.LED();
            this.labelPort = new System.Windows.Forms.Label();
            this.checkBoxLog = new System.Windows.Forms.CheckBox();
            this.listBoxLog = new System.Windows.Forms.ListBox();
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
            // listBoxLog
            // 
            this.listBoxLog.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.listBoxLog.Font = new System.Drawing.Font("Courier New", 8F);
            this.listBoxLog.HorizontalScrollbar = true;
            this.listBoxLog.IntegralHeight = false;
            this.listBoxLog.Location = new System.Drawing.Point(3, 24);
            this.listBoxLog.Name = "listBoxLog";
            this.listBoxLog.Size = new System.Drawing.Size(644, 133);
            this.listBoxLog.TabIndex = 3;
            // 
            // EnOcean_Interface
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit;
            this.Controls.Add(this.ledOnline);
            this.Controls.Add(this.labelPort);
            this.Controls.Add(this.checkBoxLog);
            this.Controls.Add(this.listBoxLog);
            this.Name = "EnOcean_Interface";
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
        /// While ticked, each received packet is written to the log list.
        /// </summary>
        private System.Windows.Forms.CheckBox checkBoxLog;

        private System.Windows.Forms.ListBox listBoxLog;

    }
}
