/*
 * Designer half of the panel: builds a single auto-scrolling panel that fills the control and
 * hosts the child controls added at runtime, and releases designer components on disposal.
 */
namespace Interface_EnOcean
{
    partial class EnOcean_MainPanel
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
            // Components are released only on an explicit Dispose; during finalization, when
            // disposing is false, they are left alone.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            // Runs in both cases so the UserControl still releases its own resources.
            base.Dispose(disposing);
        }

        #region Vom Komponenten-Designer generierter Code

        ///<summary> 
        ///Erforderliche Methode für die Designerunterstützung. 
        ///Der Inhalt der Methode darf nicht mit dem Code-Editor geändert werden.
        ///</summary>
        private void InitializeComponent()
        {
            this.panelControlSuiteFramework = new System.Windows.Forms.Panel();
            this.SuspendLayout();
            // 
            // panelControlSuiteFramework
            // 
            this.panelControlSuiteFramework.AutoScroll = true;
            this.panelControlSuiteFramework.Dock = System.Windows.Forms.DockStyle.Fill;
            this.panelControlSuiteFramework.Location = new System.Drawing.Point(0, 0);
            this.panelControlSuiteFramework.Name = "panelControlSuiteFramework";
            this.panelControlSuiteFramework.Size = new System.Drawing.Size(650, 560);
            this.panelControlSuiteFramework.TabIndex = 0;
            // 
            // EnOcean_MainPanel
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit;
            this.AutoScroll = true;
            this.AutoScrollMinSize = new System.Drawing.Size(0, 560);
            this.Controls.Add(this.panelControlSuiteFramework);
            this.Name = "EnOcean_MainPanel";
            this.Size = new System.Drawing.Size(650, 560);
            this.ResumeLayout(false);

        }

        #endregion

        /// <summary>
        /// Start and AddModule add their controls here, not to the panel itself.
        /// </summary>
        private System.Windows.Forms.Panel panelControlSuiteFramework;

    }
}
