<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SensitivtyAnalysis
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.UnitsList = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PriceBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CostBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FixedCostsBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PercentBox = New System.Windows.Forms.TextBox()
        Me.AnalyzeButton = New System.Windows.Forms.Button()
        Me.ResultBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Units column:"
        '
        'UnitsList
        '
        Me.UnitsList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UnitsList.Location = New System.Drawing.Point(120, 12)
        Me.UnitsList.Name = "UnitsList"
        Me.UnitsList.Size = New System.Drawing.Size(150, 21)
        Me.UnitsList.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Price per unit:"
        '
        'PriceBox
        '
        Me.PriceBox.Location = New System.Drawing.Point(120, 39)
        Me.PriceBox.Name = "PriceBox"
        Me.PriceBox.Size = New System.Drawing.Size(150, 20)
        Me.PriceBox.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Cost per unit:"
        '
        'CostBox
        '
        Me.CostBox.Location = New System.Drawing.Point(120, 65)
        Me.CostBox.Name = "CostBox"
        Me.CostBox.Size = New System.Drawing.Size(150, 20)
        Me.CostBox.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Fixed costs:"
        '
        'FixedCostsBox
        '
        Me.FixedCostsBox.Location = New System.Drawing.Point(120, 91)
        Me.FixedCostsBox.Name = "FixedCostsBox"
        Me.FixedCostsBox.Size = New System.Drawing.Size(150, 20)
        Me.FixedCostsBox.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Change (%):"
        '
        'PercentBox
        '
        Me.PercentBox.Location = New System.Drawing.Point(120, 117)
        Me.PercentBox.Name = "PercentBox"
        Me.PercentBox.Size = New System.Drawing.Size(150, 20)
        Me.PercentBox.TabIndex = 9
        Me.PercentBox.Text = "10"
        '
        'AnalyzeButton
        '
        Me.AnalyzeButton.Location = New System.Drawing.Point(195, 146)
        Me.AnalyzeButton.Name = "AnalyzeButton"
        Me.AnalyzeButton.Size = New System.Drawing.Size(75, 23)
        Me.AnalyzeButton.TabIndex = 10
        Me.AnalyzeButton.Text = "Analyze"
        Me.AnalyzeButton.UseVisualStyleBackColor = True
        '
        'ResultBox
        '
        Me.ResultBox.Location = New System.Drawing.Point(12, 178)
        Me.ResultBox.Multiline = True
        Me.ResultBox.Name = "ResultBox"
        Me.ResultBox.ReadOnly = True
        Me.ResultBox.Size = New System.Drawing.Size(460, 80)
        Me.ResultBox.TabIndex = 11
        '
        'SensitivtyAnalysis
        '
        Me.AcceptButton = Me.AnalyzeButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 270)
        Me.Controls.Add(Me.ResultBox)
        Me.Controls.Add(Me.AnalyzeButton)
        Me.Controls.Add(Me.PercentBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.FixedCostsBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CostBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PriceBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.UnitsList)
        Me.Controls.Add(Me.Label1)
        Me.Name = "SensitivtyAnalysis"
        Me.Text = "Sensitivity Analysis"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UnitsList As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PriceBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CostBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FixedCostsBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PercentBox As System.Windows.Forms.TextBox
    Friend WithEvents AnalyzeButton As System.Windows.Forms.Button
    Friend WithEvents ResultBox As System.Windows.Forms.TextBox
End Class
