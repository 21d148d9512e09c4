<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class aliasInfo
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.hndlTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.fllnmeTextBox = New System.Windows.Forms.TextBox()
        Me.adButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(190, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Skype Name or +Phone Number:"
        '
        'hndlTextBox
        '
        Me.hndlTextBox.Location = New System.Drawing.Point(15, 31)
        Me.hndlTextBox.Name = "hndlTextBox"
        Me.hndlTextBox.Size = New System.Drawing.Size(260, 20)
        Me.hndlTextBox.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Label2.Location = New System.Drawing.Point(12, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Full Name:"
        '
        'fllnmeTextBox
        '
        Me.fllnmeTextBox.Location = New System.Drawing.Point(15, 76)
        Me.fllnmeTextBox.Name = "fllnmeTextBox"
        Me.fllnmeTextBox.Size = New System.Drawing.Size(260, 20)
        Me.fllnmeTextBox.TabIndex = 3
        '
        'adButton
        '
        Me.adButton.Location = New System.Drawing.Point(200, 108)
        Me.adButton.Name = "adButton"
        Me.adButton.Size = New System.Drawing.Size(75, 23)
        Me.adButton.TabIndex = 4
        Me.adButton.Text = "Add"
        Me.adButton.UseVisualStyleBackColor = True
        '
        'aliasInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.RoyalBlue
        Me.ClientSize = New System.Drawing.Size(290, 143)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.hndlTextBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.fllnmeTextBox)
        Me.Controls.Add(Me.adButton)
        Me.Name = "aliasInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Contact"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents hndlTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents fllnmeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents adButton As System.Windows.Forms.Button
End Class
