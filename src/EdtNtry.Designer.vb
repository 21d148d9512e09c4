<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EdtNtry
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
        Me.theoldntryTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.thenewntryTextBox = New System.Windows.Forms.TextBox()
        Me.ndxBox = New System.Windows.Forms.TextBox()
        Me.svButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Entry now:"
        '
        'theoldntryTextBox
        '
        Me.theoldntryTextBox.Location = New System.Drawing.Point(15, 31)
        Me.theoldntryTextBox.Name = "theoldntryTextBox"
        Me.theoldntryTextBox.ReadOnly = True
        Me.theoldntryTextBox.Size = New System.Drawing.Size(260, 20)
        Me.theoldntryTextBox.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Label2.Location = New System.Drawing.Point(12, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "New entry:"
        '
        'thenewntryTextBox
        '
        Me.thenewntryTextBox.Location = New System.Drawing.Point(15, 76)
        Me.thenewntryTextBox.Name = "thenewntryTextBox"
        Me.thenewntryTextBox.Size = New System.Drawing.Size(260, 20)
        Me.thenewntryTextBox.TabIndex = 3
        '
        'ndxBox
        '
        Me.ndxBox.Location = New System.Drawing.Point(15, 108)
        Me.ndxBox.Name = "ndxBox"
        Me.ndxBox.Size = New System.Drawing.Size(32, 20)
        Me.ndxBox.TabIndex = 5
        Me.ndxBox.Visible = False
        '
        'svButton
        '
        Me.svButton.Location = New System.Drawing.Point(200, 108)
        Me.svButton.Name = "svButton"
        Me.svButton.Size = New System.Drawing.Size(75, 23)
        Me.svButton.TabIndex = 4
        Me.svButton.Text = "Save"
        Me.svButton.UseVisualStyleBackColor = True
        '
        'EdtNtry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.RoyalBlue
        Me.ClientSize = New System.Drawing.Size(290, 143)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.theoldntryTextBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.thenewntryTextBox)
        Me.Controls.Add(Me.ndxBox)
        Me.Controls.Add(Me.svButton)
        Me.Name = "EdtNtry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Selected"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents theoldntryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents thenewntryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ndxBox As System.Windows.Forms.TextBox
    Friend WithEvents svButton As System.Windows.Forms.Button
End Class
