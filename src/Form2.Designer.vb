<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.ColumnList = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OperationList = New System.Windows.Forms.ComboBox()
        Me.CalculateButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Column:"
        '
        'ColumnList
        '
        Me.ColumnList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ColumnList.Location = New System.Drawing.Point(90, 12)
        Me.ColumnList.Name = "ColumnList"
        Me.ColumnList.Size = New System.Drawing.Size(160, 21)
        Me.ColumnList.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Operation:"
        '
        'OperationList
        '
        Me.OperationList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OperationList.Items.AddRange(New Object() {"Sum", "Average", "Minimum", "Maximum"})
        Me.OperationList.Location = New System.Drawing.Point(90, 39)
        Me.OperationList.Name = "OperationList"
        Me.OperationList.Size = New System.Drawing.Size(160, 21)
        Me.OperationList.TabIndex = 3
        Me.OperationList.SelectedIndex = 0
        '
        'CalculateButton
        '
        Me.CalculateButton.Location = New System.Drawing.Point(175, 70)
        Me.CalculateButton.Name = "CalculateButton"
        Me.CalculateButton.Size = New System.Drawing.Size(75, 23)
        Me.CalculateButton.TabIndex = 4
        Me.CalculateButton.Text = "Calculate"
        Me.CalculateButton.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AcceptButton = Me.CalculateButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(264, 105)
        Me.Controls.Add(Me.CalculateButton)
        Me.Controls.Add(Me.OperationList)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ColumnList)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form2"
        Me.Text = "Options"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ColumnList As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OperationList As System.Windows.Forms.ComboBox
    Friend WithEvents CalculateButton As System.Windows.Forms.Button
End Class
