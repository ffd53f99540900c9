<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RgrTst_SetPulseRef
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
        Me.lblPlsRef = New System.Windows.Forms.Label()
        Me.udPlsRef = New System.Windows.Forms.NumericUpDown()
        Me.lblPkRef = New System.Windows.Forms.Label()
        Me.udPkRef = New System.Windows.Forms.NumericUpDown()
        Me.lblAvgRef = New System.Windows.Forms.Label()
        Me.udAvgRef = New System.Windows.Forms.NumericUpDown()
        Me.lblDCRef = New System.Windows.Forms.Label()
        Me.udDCRef = New System.Windows.Forms.NumericUpDown()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.udPlsRef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPkRef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udAvgRef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udDCRef, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPlsRef
        '
        Me.lblPlsRef.AutoSize = True
        Me.lblPlsRef.Location = New System.Drawing.Point(12, 14)
        Me.lblPlsRef.Name = "lblPlsRef"
        Me.lblPlsRef.Size = New System.Drawing.Size(110, 13)
        Me.lblPlsRef.TabIndex = 0
        Me.lblPlsRef.Text = "Pulse reference"
        '
        'udPlsRef
        '
        Me.udPlsRef.DecimalPlaces = 2
        Me.udPlsRef.Location = New System.Drawing.Point(140, 12)
        Me.udPlsRef.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.udPlsRef.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.udPlsRef.Name = "udPlsRef"
        Me.udPlsRef.Size = New System.Drawing.Size(100, 20)
        Me.udPlsRef.TabIndex = 1
        '
        'lblPkRef
        '
        Me.lblPkRef.AutoSize = True
        Me.lblPkRef.Location = New System.Drawing.Point(12, 42)
        Me.lblPkRef.Name = "lblPkRef"
        Me.lblPkRef.Size = New System.Drawing.Size(110, 13)
        Me.lblPkRef.TabIndex = 2
        Me.lblPkRef.Text = "Peak reference"
        '
        'udPkRef
        '
        Me.udPkRef.DecimalPlaces = 2
        Me.udPkRef.Location = New System.Drawing.Point(140, 40)
        Me.udPkRef.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.udPkRef.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.udPkRef.Name = "udPkRef"
        Me.udPkRef.Size = New System.Drawing.Size(100, 20)
        Me.udPkRef.TabIndex = 3
        '
        'lblAvgRef
        '
        Me.lblAvgRef.AutoSize = True
        Me.lblAvgRef.Location = New System.Drawing.Point(12, 70)
        Me.lblAvgRef.Name = "lblAvgRef"
        Me.lblAvgRef.Size = New System.Drawing.Size(110, 13)
        Me.lblAvgRef.TabIndex = 4
        Me.lblAvgRef.Text = "Average reference"
        '
        'udAvgRef
        '
        Me.udAvgRef.DecimalPlaces = 2
        Me.udAvgRef.Location = New System.Drawing.Point(140, 68)
        Me.udAvgRef.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.udAvgRef.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.udAvgRef.Name = "udAvgRef"
        Me.udAvgRef.Size = New System.Drawing.Size(100, 20)
        Me.udAvgRef.TabIndex = 5
        '
        'lblDCRef
        '
        Me.lblDCRef.AutoSize = True
        Me.lblDCRef.Location = New System.Drawing.Point(12, 98)
        Me.lblDCRef.Name = "lblDCRef"
        Me.lblDCRef.Size = New System.Drawing.Size(110, 13)
        Me.lblDCRef.TabIndex = 6
        Me.lblDCRef.Text = "Duty cycle reference"
        '
        'udDCRef
        '
        Me.udDCRef.DecimalPlaces = 2
        Me.udDCRef.Location = New System.Drawing.Point(140, 96)
        Me.udDCRef.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.udDCRef.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.udDCRef.Name = "udDCRef"
        Me.udDCRef.Size = New System.Drawing.Size(100, 20)
        Me.udDCRef.TabIndex = 7
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(84, 128)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(165, 128)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'RgrTst_SetPulseRef
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(254, 163)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.udDCRef)
        Me.Controls.Add(Me.lblDCRef)
        Me.Controls.Add(Me.udAvgRef)
        Me.Controls.Add(Me.lblAvgRef)
        Me.Controls.Add(Me.udPkRef)
        Me.Controls.Add(Me.lblPkRef)
        Me.Controls.Add(Me.udPlsRef)
        Me.Controls.Add(Me.lblPlsRef)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RgrTst_SetPulseRef"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pulse Reference"
        CType(Me.udPlsRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPkRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udAvgRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udDCRef, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents lblPlsRef As System.Windows.Forms.Label
    Private WithEvents udPlsRef As System.Windows.Forms.NumericUpDown
    Private WithEvents lblPkRef As System.Windows.Forms.Label
    Private WithEvents udPkRef As System.Windows.Forms.NumericUpDown
    Private WithEvents lblAvgRef As System.Windows.Forms.Label
    Private WithEvents udAvgRef As System.Windows.Forms.NumericUpDown
    Private WithEvents lblDCRef As System.Windows.Forms.Label
    Private WithEvents udDCRef As System.Windows.Forms.NumericUpDown
    Private WithEvents btnOK As System.Windows.Forms.Button
    Private WithEvents btnCancel As System.Windows.Forms.Button
End Class
