<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Reports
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GenerateButton = New System.Windows.Forms.Button()
        Me.ReportBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'GenerateButton
        '
        Me.GenerateButton.Location = New System.Drawing.Point(12, 12)
        Me.GenerateButton.Name = "GenerateButton"
        Me.GenerateButton.Size = New System.Drawing.Size(110, 23)
        Me.GenerateButton.TabIndex = 0
        Me.GenerateButton.Text = "Generate Report"
        Me.GenerateButton.UseVisualStyleBackColor = True
        '
        'ReportBox
        '
        Me.ReportBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReportBox.Location = New System.Drawing.Point(12, 44)
        Me.ReportBox.Multiline = True
        Me.ReportBox.Name = "ReportBox"
        Me.ReportBox.ReadOnly = True
        Me.ReportBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.ReportBox.Size = New System.Drawing.Size(560, 205)
        Me.ReportBox.TabIndex = 1
        Me.ReportBox.WordWrap = False
        '
        'Reports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 261)
        Me.Controls.Add(Me.ReportBox)
        Me.Controls.Add(Me.GenerateButton)
        Me.Name = "Reports"
        Me.Text = "Reports"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GenerateButton As System.Windows.Forms.Button
    Friend WithEvents ReportBox As System.Windows.Forms.TextBox
End Class
