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

    Friend WithEvents CanButton As System.Windows.Forms.Button
    Friend WithEvents CaulButton As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents StatxtTime As System.Windows.Forms.TextBox
    Friend WithEvents sttusTimer As System.Windows.Forms.Timer
    Friend WithEvents UsrBox As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CaullMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents adcntctsButton As System.Windows.Forms.Button
    Friend WithEvents cntctnmbrListBox As System.Windows.Forms.ListBox
    Friend WithEvents cntcListBox As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PlyfileButton As System.Windows.Forms.Button
    Friend WithEvents tmeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PlyvoiceButton As System.Windows.Forms.Button
    Friend WithEvents fleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents recrdedCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents voicebox As System.Windows.Forms.TextBox
    Friend WithEvents BrwseButton As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents repeteBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rngCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaleteMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EdtLstMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprtMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SavCrrntMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VoisisComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents EndCallMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MowseMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CaulContactMowseMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NdCallMowseMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdContctMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents abBox As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents RmdrTypComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SetButton As System.Windows.Forms.Button
    Friend WithEvents msgsListBox As System.Windows.Forms.ListBox
    Friend WithEvents lodeTimer As System.Windows.Forms.Timer
    Friend WithEvents txtLode As System.Windows.Forms.TextBox
    Friend WithEvents sndTimer As System.Windows.Forms.Timer
    Friend WithEvents OvrtxtTime As System.Windows.Forms.TextBox
    Friend WithEvents DyOfweekTextBox As System.Windows.Forms.TextBox
    Friend WithEvents sowndtypeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents dtTimeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents msgTextBox As System.Windows.Forms.TextBox
    Friend WithEvents daynowtextBox As System.Windows.Forms.TextBox
    Friend WithEvents mowseMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DaleteAllMouseMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DleteSlctdMouseMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CntctTextbox As System.Windows.Forms.TextBox
    Friend WithEvents weakleeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents crrntdatTextBox As System.Windows.Forms.TextBox
    Friend WithEvents crrentdayTimer As System.Windows.Forms.Timer
    Friend WithEvents ovrlimitTimer As System.Windows.Forms.Timer
    Friend WithEvents AxSkype1 As AxSKYPE4COMLib.AxSkype
    Friend WithEvents autostrtCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents WindowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents autostrtComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents paidBox As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents txtTime As System.Windows.Forms.TextBox
    Friend WithEvents OrderNowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnlckMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents localregval As System.Windows.Forms.TextBox
    Friend WithEvents usrIPaddrssBox As System.Windows.Forms.TextBox
    Friend WithEvents ContctUsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ndCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MessageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
