namespace Dallaren_TestHarness
{
    partial class RgrTst_SetPulseRef
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.lblAddr = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.udPulse = new System.Windows.Forms.NumericUpDown();
            this.label2 = new System.Windows.Forms.Label();
            this.udPeak = new System.Windows.Forms.NumericUpDown();
            this.label3 = new System.Windows.Forms.Label();
            this.udAvg = new System.Windows.Forms.NumericUpDown();
            this.label4 = new System.Windows.Forms.Label();
            this.udDCRef = new System.Windows.Forms.NumericUpDown();
            this.btnOK = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)(this.udPulse)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udPeak)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udAvg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.udDCRef)).BeginInit();
            this.SuspendLayout();
            // 
            // lblAddr
            // 
            this.lblAddr.AutoSize = true;
            this.lblAddr.Location = new System.Drawing.Point(12, 15);
            this.lblAddr.Name = "lblAddr";
            this.lblAddr.Size = new System.Drawing.Size(48, 13);
            this.lblAddr.TabIndex = 0;
            this.lblAddr.Text = "Address:";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(12, 46);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(90, 13);
            this.label1.TabIndex = 1;
            this.label1.Text = "Pulse ref";
            // 
            // udPulse
            // 
            this.udPulse.DecimalPlaces = 3;
            this.udPulse.Location = new System.Drawing.Point(120, 44);
            this.udPulse.Maximum = new decimal(new int[] {
            1000,
            0,
            0,
            0});
            this.udPulse.Minimum = new decimal(new int[] {
            1000,
            0,
            0,
            -2147483648});
            this.udPulse.Name = "udPulse";
            this.udPulse.Size = new System.Drawing.Size(100, 20);
            this.udPulse.TabIndex = 2;
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(12, 72);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(90, 13);
            this.label2.TabIndex = 3;
            this.label2.Text = "Peak ref";
            // 
            // udPeak
            // 
            this.udPeak.DecimalPlaces = 3;
            this.udPeak.Location = new System.Drawing.Point(120, 70);
            this.udPeak.Maximum = new decimal(new int[] {
            1000,
            0,
            0,
            0});
            this.udPeak.Minimum = new decimal(new int[] {
            1000,
            0,
            0,
            -2147483648});
            this.udPeak.Name = "udPeak";
            this.udPeak.Size = new System.Drawing.Size(100, 20);
            this.udPeak.TabIndex = 4;
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(12, 98);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(90, 13);
            this.label3.TabIndex = 5;
            this.label3.Text = "Average ref";
            // 
            // udAvg
            // 
            this.udAvg.DecimalPlaces = 3;
            this.udAvg.Location = new System.Drawing.Point(120, 96);
            this.udAvg.Maximum = new decimal(new int[] {
            1000,
            0,
            0,
            0});
            this.udAvg.Minimum = new decimal(new int[] {
            1000,
            0,
            0,
            -2147483648});
            this.udAvg.Name = "udAvg";
            this.udAvg.Size = new System.Drawing.Size(100, 20);
            this.udAvg.TabIndex = 6;
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(12, 124);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(90, 13);
            this.label4.TabIndex = 7;
            this.label4.Text = "Duty cycle ref";
            // 
            // udDCRef
            // 
            this.udDCRef.DecimalPlaces = 3;
            this.udDCRef.Location = new System.Drawing.Point(120, 122);
            this.udDCRef.Maximum = new decimal(new int[] {
            1000,
            0,
            0,
            0});
            this.udDCRef.Minimum = new decimal(new int[] {
            1000,
            0,
            0,
            -2147483648});
            this.udDCRef.Name = "udDCRef";
            this.udDCRef.Size = new System.Drawing.Size(100, 20);
            this.udDCRef.TabIndex = 8;
            // 
            // btnOK
            // 
            this.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.btnOK.Location = new System.Drawing.Point(64, 160);
            this.btnOK.Name = "btnOK";
            this.btnOK.Size = new System.Drawing.Size(75, 23);
            this.btnOK.TabIndex = 9;
            this.btnOK.Text = "OK";
            this.btnOK.UseVisualStyleBackColor = true;
            // 
            // btnCancel
            // 
            this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.btnCancel.Location = new System.Drawing.Point(145, 160);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(75, 23);
            this.btnCancel.TabIndex = 10;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            // 
            // RgrTst_SetPulseRef
            // 
            this.AcceptButton = this.btnOK;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.CancelButton = this.btnCancel;
            this.ClientSize = new System.Drawing.Size(234, 195);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnOK);
            this.Controls.Add(this.udDCRef);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.udAvg);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.udPeak);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.udPulse);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.lblAddr);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "RgrTst_SetPulseRef";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Pulse Reference";
            ((System.ComponentModel.ISupportInitialize)(this.udPulse)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udPeak)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udAvg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.udDCRef)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.Label lblAddr;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.NumericUpDown udPulse;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.NumericUpDown udPeak;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.NumericUpDown udAvg;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.NumericUpDown udDCRef;
        private System.Windows.Forms.Button btnOK;
        private System.Windows.Forms.Button btnCancel;
    }
}
