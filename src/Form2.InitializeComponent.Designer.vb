Partial Class Form2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.CanButton = New System.Windows.Forms.Button()
        Me.CaulButton = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.StatxtTime = New System.Windows.Forms.TextBox()
        Me.sttusTimer = New System.Windows.Forms.Timer(Me.components)
        Me.UsrBox = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.StartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CaullMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EndCallMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdContctMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaleteMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdtLstMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprtMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SavCrrntMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoisisComboBox = New System.Windows.Forms.ToolStripComboBox()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContctUsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrderNowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnlckMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.autostrtComboBox = New System.Windows.Forms.ToolStripComboBox()
        Me.MessageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.adcntctsButton = New System.Windows.Forms.Button()
        Me.cntctnmbrListBox = New System.Windows.Forms.ListBox()
        Me.MowseMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CaulContactMowseMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NdCallMowseMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cntcListBox = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PlyfileButton = New System.Windows.Forms.Button()
        Me.tmeComboBox = New System.Windows.Forms.ComboBox()
        Me.PlyvoiceButton = New System.Windows.Forms.Button()
        Me.fleTextBox = New System.Windows.Forms.TextBox()
        Me.recrdedCheckBox = New System.Windows.Forms.CheckBox()
        Me.voicebox = New System.Windows.Forms.TextBox()
        Me.BrwseButton = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.repeteBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rngCheckBox = New System.Windows.Forms.CheckBox()
        Me.abBox = New System.Windows.Forms.TextBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.RmdrTypComboBox = New System.Windows.Forms.ComboBox()
        Me.SetButton = New System.Windows.Forms.Button()
        Me.msgsListBox = New System.Windows.Forms.ListBox()
        Me.mowseMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DaleteAllMouseMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DleteSlctdMouseMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.lodeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.txtLode = New System.Windows.Forms.TextBox()
        Me.sndTimer = New System.Windows.Forms.Timer(Me.components)
        Me.OvrtxtTime = New System.Windows.Forms.TextBox()
        Me.DyOfweekTextBox = New System.Windows.Forms.TextBox()
        Me.sowndtypeTextBox = New System.Windows.Forms.TextBox()
        Me.dtTimeTextBox = New System.Windows.Forms.TextBox()
        Me.msgTextBox = New System.Windows.Forms.TextBox()
        Me.daynowtextBox = New System.Windows.Forms.TextBox()
        Me.CntctTextbox = New System.Windows.Forms.TextBox()
        Me.weakleeTextBox = New System.Windows.Forms.TextBox()
        Me.crrntdatTextBox = New System.Windows.Forms.TextBox()
        Me.crrentdayTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ovrlimitTimer = New System.Windows.Forms.Timer(Me.components)
        Me.autostrtCheckBox = New System.Windows.Forms.CheckBox()
        Me.paidBox = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.txtTime = New System.Windows.Forms.TextBox()
        Me.localregval = New System.Windows.Forms.TextBox()
        Me.usrIPaddrssBox = New System.Windows.Forms.TextBox()
        Me.AxSkype1 = New AxSKYPE4COMLib.AxSkype()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ndCheckBox = New System.Windows.Forms.CheckBox()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MowseMenu.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.mowseMenuStrip2.SuspendLayout()
        CType(Me.AxSkype1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CanButton
        '
        Me.CanButton.Location = New System.Drawing.Point(374, 15)
        Me.CanButton.Name = "CanButton"
        Me.CanButton.Size = New System.Drawing.Size(65, 20)
        Me.CanButton.TabIndex = 15
        Me.CanButton.Text = "End Call"
        Me.CanButton.UseVisualStyleBackColor = True
        '
        'CaulButton
        '
        Me.CaulButton.Location = New System.Drawing.Point(6, 15)
        Me.CaulButton.Name = "CaulButton"
        Me.CaulButton.Size = New System.Drawing.Size(68, 20)
        Me.CaulButton.TabIndex = 13
        Me.CaulButton.Text = "Call"
        Me.CaulButton.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(149, 84)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox1.TabIndex = 10
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'StatxtTime
        '
        Me.StatxtTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatxtTime.Location = New System.Drawing.Point(79, 78)
        Me.StatxtTime.Name = "StatxtTime"
        Me.StatxtTime.Size = New System.Drawing.Size(32, 20)
        Me.StatxtTime.TabIndex = 16
        Me.StatxtTime.Text = "0"
        Me.StatxtTime.Visible = False
        '
        'sttusTimer
        '
        Me.sttusTimer.Interval = 1000
        '
        'UsrBox
        '
        Me.UsrBox.BackColor = System.Drawing.Color.MintCream
        Me.UsrBox.ForeColor = System.Drawing.Color.RoyalBlue
        Me.UsrBox.Location = New System.Drawing.Point(80, 15)
        Me.UsrBox.Name = "UsrBox"
        Me.UsrBox.Size = New System.Drawing.Size(287, 20)
        Me.UsrBox.TabIndex = 20
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartToolStripMenuItem, Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.HelpToolStripMenuItem, Me.WindowsToolStripMenuItem, Me.MessageToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1382, 24)
        Me.MenuStrip1.TabIndex = 21
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'StartToolStripMenuItem
        '
        Me.StartToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CaullMenuItem, Me.EndCallMenu, Me.ExitToolStripMenuItem})
        Me.StartToolStripMenuItem.Name = "StartToolStripMenuItem"
        Me.StartToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.StartToolStripMenuItem.Text = "Call"
        '
        'CaullMenuItem
        '
        Me.CaullMenuItem.Name = "CaullMenuItem"
        Me.CaullMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.CaullMenuItem.Text = "Call Contact"
        '
        'EndCallMenu
        '
        Me.EndCallMenu.Name = "EndCallMenu"
        Me.EndCallMenu.Size = New System.Drawing.Size(139, 22)
        Me.EndCallMenu.Text = "End Call"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdContctMenuItem, Me.DaleteMenu, Me.EdtLstMenu, Me.ImprtMenu, Me.SavCrrntMenu})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(66, 20)
        Me.ToolStripMenuItem1.Text = "Contacts"
        '
        'AdContctMenuItem
        '
        Me.AdContctMenuItem.Name = "AdContctMenuItem"
        Me.AdContctMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.AdContctMenuItem.Text = "Add Contact"
        '
        'DaleteMenu
        '
        Me.DaleteMenu.Name = "DaleteMenu"
        Me.DaleteMenu.Size = New System.Drawing.Size(154, 22)
        Me.DaleteMenu.Text = "Delete Selected"
        '
        'EdtLstMenu
        '
        Me.EdtLstMenu.Name = "EdtLstMenu"
        Me.EdtLstMenu.Size = New System.Drawing.Size(154, 22)
        Me.EdtLstMenu.Text = "Edit Selected"
        '
        'ImprtMenu
        '
        Me.ImprtMenu.Name = "ImprtMenu"
        Me.ImprtMenu.Size = New System.Drawing.Size(154, 22)
        Me.ImprtMenu.Text = "Import"
        '
        'SavCrrntMenu
        '
        Me.SavCrrntMenu.Name = "SavCrrntMenu"
        Me.SavCrrntMenu.Size = New System.Drawing.Size(154, 22)
        Me.SavCrrntMenu.Text = "Save All"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VoisisComboBox})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(91, 20)
        Me.ToolStripMenuItem2.Text = "Choose Voice"
        '
        'VoisisComboBox
        '
        Me.VoisisComboBox.Name = "VoisisComboBox"
        Me.VoisisComboBox.Size = New System.Drawing.Size(121, 23)
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ContctUsMenuItem, Me.OpenHelpToolStripMenuItem, Me.OrderNowToolStripMenuItem, Me.UnlckMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(132, 22)
        Me.ToolStripMenuItem3.Text = "About"
        '
        'ContctUsMenuItem
        '
        Me.ContctUsMenuItem.Name = "ContctUsMenuItem"
        Me.ContctUsMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.ContctUsMenuItem.Text = "Contact Us"
        '
        'OpenHelpToolStripMenuItem
        '
        Me.OpenHelpToolStripMenuItem.Name = "OpenHelpToolStripMenuItem"
        Me.OpenHelpToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.OpenHelpToolStripMenuItem.Text = "Help"
        '
        'OrderNowToolStripMenuItem
        '
        Me.OrderNowToolStripMenuItem.Name = "OrderNowToolStripMenuItem"
        Me.OrderNowToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.OrderNowToolStripMenuItem.Text = "Order Now"
        '
        'UnlckMenuItem
        '
        Me.UnlckMenuItem.Name = "UnlckMenuItem"
        Me.UnlckMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.UnlckMenuItem.Text = "Unlock"
        '
        'WindowsToolStripMenuItem
        '
        Me.WindowsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AutoStartToolStripMenuItem})
        Me.WindowsToolStripMenuItem.Name = "WindowsToolStripMenuItem"
        Me.WindowsToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.WindowsToolStripMenuItem.Text = "Windows"
        '
        'AutoStartToolStripMenuItem
        '
        Me.AutoStartToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.autostrtComboBox})
        Me.AutoStartToolStripMenuItem.Name = "AutoStartToolStripMenuItem"
        Me.AutoStartToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.AutoStartToolStripMenuItem.Text = "Auto Start"
        '
        'autostrtComboBox
        '
        Me.autostrtComboBox.Items.AddRange(New Object() {"Turn Off", "Turn On"})
        Me.autostrtComboBox.Name = "autostrtComboBox"
        Me.autostrtComboBox.Size = New System.Drawing.Size(121, 23)
        Me.autostrtComboBox.Text = "Select"
        '
        'MessageToolStripMenuItem
        '
        Me.MessageToolStripMenuItem.Name = "MessageToolStripMenuItem"
        Me.MessageToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.MessageToolStripMenuItem.Text = "Message"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Ivory
        Me.PictureBox1.Location = New System.Drawing.Point(189, 104)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(96, 96)
        Me.PictureBox1.TabIndex = 24
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'adcntctsButton
        '
        Me.adcntctsButton.Location = New System.Drawing.Point(316, 90)
        Me.adcntctsButton.Name = "adcntctsButton"
        Me.adcntctsButton.Size = New System.Drawing.Size(1, 1)
        Me.adcntctsButton.TabIndex = 18
        Me.adcntctsButton.Text = "Add Contacts"
        Me.adcntctsButton.UseVisualStyleBackColor = True
        '
        'cntctnmbrListBox
        '
        Me.cntctnmbrListBox.BackColor = System.Drawing.Color.RoyalBlue
        Me.cntctnmbrListBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cntctnmbrListBox.ContextMenuStrip = Me.MowseMenu
        Me.cntctnmbrListBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Bold)
        Me.cntctnmbrListBox.ForeColor = System.Drawing.SystemColors.Control
        Me.cntctnmbrListBox.FormattingEnabled = True
        Me.cntctnmbrListBox.ItemHeight = 17
        Me.cntctnmbrListBox.Location = New System.Drawing.Point(219, 35)
        Me.cntctnmbrListBox.Name = "cntctnmbrListBox"
        Me.cntctnmbrListBox.ScrollAlwaysVisible = True
        Me.cntctnmbrListBox.Size = New System.Drawing.Size(220, 393)
        Me.cntctnmbrListBox.TabIndex = 22
        '
        'MowseMenu
        '
        Me.MowseMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CaulContactMowseMenu, Me.NdCallMowseMenu})
        Me.MowseMenu.Name = "MowseMenu"
        Me.MowseMenu.Size = New System.Drawing.Size(140, 48)
        '
        'CaulContactMowseMenu
        '
        Me.CaulContactMowseMenu.Name = "CaulContactMowseMenu"
        Me.CaulContactMowseMenu.Size = New System.Drawing.Size(139, 22)
        Me.CaulContactMowseMenu.Text = "Call Contact"
        '
        'NdCallMowseMenu
        '
        Me.NdCallMowseMenu.Name = "NdCallMowseMenu"
        Me.NdCallMowseMenu.Size = New System.Drawing.Size(139, 22)
        Me.NdCallMowseMenu.Text = "End Call"
        '
        'cntcListBox
        '
        Me.cntcListBox.BackColor = System.Drawing.Color.RoyalBlue
        Me.cntcListBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cntcListBox.ContextMenuStrip = Me.MowseMenu
        Me.cntcListBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Bold)
        Me.cntcListBox.ForeColor = System.Drawing.SystemColors.Control
        Me.cntcListBox.FormattingEnabled = True
        Me.cntcListBox.ItemHeight = 17
        Me.cntcListBox.Location = New System.Drawing.Point(0, 35)
        Me.cntcListBox.Name = "cntcListBox"
        Me.cntcListBox.ScrollAlwaysVisible = True
        Me.cntcListBox.Size = New System.Drawing.Size(220, 393)
        Me.cntcListBox.TabIndex = 23
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cntcListBox)
        Me.GroupBox1.Controls.Add(Me.cntctnmbrListBox)
        Me.GroupBox1.Controls.Add(Me.UsrBox)
        Me.GroupBox1.Controls.Add(Me.CanButton)
        Me.GroupBox1.Controls.Add(Me.CaulButton)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.GroupBox1.Location = New System.Drawing.Point(349, 112)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(439, 431)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "                                        Skype Contacts"
        '
        'PlyfileButton
        '
        Me.PlyfileButton.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.PlyfileButton.Location = New System.Drawing.Point(560, 626)
        Me.PlyfileButton.Name = "PlyfileButton"
        Me.PlyfileButton.Size = New System.Drawing.Size(75, 22)
        Me.PlyfileButton.TabIndex = 349
        Me.PlyfileButton.Text = "Preview"
        Me.PlyfileButton.UseVisualStyleBackColor = True
        '
        'tmeComboBox
        '
        Me.tmeComboBox.FormattingEnabled = True
        Me.tmeComboBox.Items.AddRange(New Object() {"Time:", "12:00:00 AM", "12:15:00 AM", "12:30:00 AM", "12:45:00 AM", "1:00:00 AM", "1:15:00 AM", "1:30:00 AM", "1:45:00 AM", "2:00:00 AM", "2:15:00 AM", "2:30:00 AM", "2:45:00 AM", "3:00:00 AM", "3:15:00 AM", "3:30:00 AM", "3:45:00 AM", "4:00:00 AM", "4:15:00 AM", "4:30:00 AM", "4:45:00 AM", "5:00:00 AM", "5:15:00 AM", "5:30:00 AM", "5:45:00 AM", "6:00:00 AM", "6:15:00 AM", "6:30:00 AM", "6:45:00 AM", "7:00:00 AM", "7:15:00 AM", "7:30:00 AM", "7:45:00 AM", "8:00:00 AM", "8:15:00 AM", "8:30:00 AM", "8:45:00 AM", "9:00:00 AM", "9:15:00 AM", "9:30:00 AM", "9:45:00 AM", "10:00:00 AM", "10:15:00 AM", "10:30:00 AM", "10:45:00 AM", "11:00:00 AM", "11:15:00 AM", "11:30:00 AM", "11:45:00 AM", "12:00:00 PM", "12:15:00 PM", "12:30:00 PM", "12:45:00 PM", "1:00:00 PM", "1:15:00 PM", "1:30:00 PM", "1:45:00 PM", "2:00:00 PM", "2:15:00 PM", "2:30:00 PM", "2:45:00 PM", "3:00:00 PM", "3:15:00 PM", "3:30:00 PM", "3:45:00 PM", "4:00:00 PM", "4:15:00 PM", "4:30:00 PM", "4:45:00 PM", "5:00:00 PM", "5:15:00 PM", "5:30:00 PM", "5:45:00 PM", "6:00:00 PM", "6:15:00 PM", "6:30:00 PM", "6:45:00 PM", "7:00:00 PM", "7:15:00 PM", "7:30:00 PM", "7:45:00 PM", "8:00:00 PM", "8:15:00 PM", "8:30:00 PM", "8:45:00 PM", "9:00:00 PM", "9:15:00 PM", "9:30:00 PM", "9:45:00 PM", "10:00:00 PM", "10:15:00 PM", "10:30:00 PM", "10:45:00 PM", "11:00:00 PM", "11:15:00 PM", "11:30:00 PM", "11:45:00 PM", "12:00:00 AM"})
        Me.tmeComboBox.Location = New System.Drawing.Point(57, 367)
        Me.tmeComboBox.Name = "tmeComboBox"
        Me.tmeComboBox.Size = New System.Drawing.Size(76, 21)
        Me.tmeComboBox.TabIndex = 347
        Me.tmeComboBox.Text = "Time:"
        Me.tmeComboBox.UseWaitCursor = True
        Me.tmeComboBox.Visible = False
        '
        'PlyvoiceButton
        '
        Me.PlyvoiceButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.PlyvoiceButton.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.PlyvoiceButton.Location = New System.Drawing.Point(560, 547)
        Me.PlyvoiceButton.Name = "PlyvoiceButton"
        Me.PlyvoiceButton.Size = New System.Drawing.Size(75, 21)
        Me.PlyvoiceButton.TabIndex = 346
        Me.PlyvoiceButton.Text = "Preview"
        Me.PlyvoiceButton.UseVisualStyleBackColor = True
        '
        'fleTextBox
        '
        Me.fleTextBox.BackColor = System.Drawing.Color.MintCream
        Me.fleTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fleTextBox.ForeColor = System.Drawing.Color.RoyalBlue
        Me.fleTextBox.Location = New System.Drawing.Point(349, 604)
        Me.fleTextBox.Name = "fleTextBox"
        Me.fleTextBox.Size = New System.Drawing.Size(439, 20)
        Me.fleTextBox.TabIndex = 345
        '
        'recrdedCheckBox
        '
        Me.recrdedCheckBox.AutoSize = True
        Me.recrdedCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.recrdedCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.recrdedCheckBox.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.recrdedCheckBox.Location = New System.Drawing.Point(421, 588)
        Me.recrdedCheckBox.Name = "recrdedCheckBox"
        Me.recrdedCheckBox.Size = New System.Drawing.Size(155, 17)
        Me.recrdedCheckBox.TabIndex = 344
        Me.recrdedCheckBox.Text = "Use recorded message"
        Me.recrdedCheckBox.UseVisualStyleBackColor = True
        '
        'voicebox
        '
        Me.voicebox.BackColor = System.Drawing.Color.MintCream
        Me.voicebox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.voicebox.ForeColor = System.Drawing.Color.RoyalBlue
        Me.voicebox.Location = New System.Drawing.Point(349, 567)
        Me.voicebox.Name = "voicebox"
        Me.voicebox.Size = New System.Drawing.Size(439, 20)
        Me.voicebox.TabIndex = 343
        '
        'BrwseButton
        '
        Me.BrwseButton.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BrwseButton.Location = New System.Drawing.Point(420, 626)
        Me.BrwseButton.Name = "BrwseButton"
        Me.BrwseButton.Size = New System.Drawing.Size(75, 20)
        Me.BrwseButton.TabIndex = 342
        Me.BrwseButton.Text = "Browse"
        Me.BrwseButton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Label1.Location = New System.Drawing.Point(421, 552)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 13)
        Me.Label1.TabIndex = 350
        Me.Label1.Text = "Voice Message:"
        '
        'repeteBox
        '
        Me.repeteBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.repeteBox.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.repeteBox.Location = New System.Drawing.Point(533, 543)
        Me.repeteBox.Name = "repeteBox"
        Me.repeteBox.Size = New System.Drawing.Size(24, 18)
        Me.repeteBox.TabIndex = 351
        Me.repeteBox.Text = "7"
        Me.repeteBox.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Label2.Location = New System.Drawing.Point(423, 545)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 13)
        Me.Label2.TabIndex = 352
        Me.Label2.Text = "Repeat Message:"
        Me.Label2.Visible = False
        '
        'rngCheckBox
        '
        Me.rngCheckBox.AutoSize = True
        Me.rngCheckBox.Checked = True
        Me.rngCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rngCheckBox.Location = New System.Drawing.Point(112, 433)
        Me.rngCheckBox.Name = "rngCheckBox"
        Me.rngCheckBox.Size = New System.Drawing.Size(57, 17)
        Me.rngCheckBox.TabIndex = 353
        Me.rngCheckBox.Text = "ringing"
        Me.rngCheckBox.UseVisualStyleBackColor = True
        Me.rngCheckBox.Visible = False
        '
        'abBox
        '
        Me.abBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.abBox.Location = New System.Drawing.Point(1055, 367)
        Me.abBox.Name = "abBox"
        Me.abBox.Size = New System.Drawing.Size(32, 20)
        Me.abBox.TabIndex = 354
        Me.abBox.Text = "0"
        Me.abBox.Visible = False
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker1.Location = New System.Drawing.Point(569, 667)
        Me.DateTimePicker1.MinDate = New Date(2016, 2, 6, 0, 0, 0, 0)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(218, 20)
        Me.DateTimePicker1.TabIndex = 355
        '
        'RmdrTypComboBox
        '
        Me.RmdrTypComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RmdrTypComboBox.ForeColor = System.Drawing.Color.RoyalBlue
        Me.RmdrTypComboBox.FormattingEnabled = True
        Me.RmdrTypComboBox.Items.AddRange(New Object() {"Call Phone Daily", "Call Phone Weekly", "Monday-Friday", "Monday-Saturday", "Call One Time Only", "Saturday-Sunday"})
        Me.RmdrTypComboBox.Location = New System.Drawing.Point(348, 666)
        Me.RmdrTypComboBox.Name = "RmdrTypComboBox"
        Me.RmdrTypComboBox.Size = New System.Drawing.Size(219, 21)
        Me.RmdrTypComboBox.TabIndex = 365
        Me.RmdrTypComboBox.Text = "Remind Me"
        '
        'SetButton
        '
        Me.SetButton.Location = New System.Drawing.Point(723, 742)
        Me.SetButton.Name = "SetButton"
        Me.SetButton.Size = New System.Drawing.Size(60, 22)
        Me.SetButton.TabIndex = 366
        Me.SetButton.Text = "SET"
        Me.SetButton.UseVisualStyleBackColor = True
        '
        'msgsListBox
        '
        Me.msgsListBox.BackColor = System.Drawing.Color.MintCream
        Me.msgsListBox.ContextMenuStrip = Me.mowseMenuStrip2
        Me.msgsListBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.msgsListBox.ForeColor = System.Drawing.Color.RoyalBlue
        Me.msgsListBox.FormattingEnabled = True
        Me.msgsListBox.Location = New System.Drawing.Point(349, 686)
        Me.msgsListBox.Name = "msgsListBox"
        Me.msgsListBox.Size = New System.Drawing.Size(439, 56)
        Me.msgsListBox.TabIndex = 367
        '
        'mowseMenuStrip2
        '
        Me.mowseMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DaleteAllMouseMenu, Me.DleteSlctdMouseMenu})
        Me.mowseMenuStrip2.Name = "mowseMenuStrip2"
        Me.mowseMenuStrip2.Size = New System.Drawing.Size(155, 48)
        '
        'DaleteAllMouseMenu
        '
        Me.DaleteAllMouseMenu.Name = "DaleteAllMouseMenu"
        Me.DaleteAllMouseMenu.Size = New System.Drawing.Size(154, 22)
        Me.DaleteAllMouseMenu.Text = "Delete All"
        '
        'DleteSlctdMouseMenu
        '
        Me.DleteSlctdMouseMenu.Name = "DleteSlctdMouseMenu"
        Me.DleteSlctdMouseMenu.Size = New System.Drawing.Size(154, 22)
        Me.DleteSlctdMouseMenu.Text = "Delete Selected"
        '
        'lodeTimer
        '
        Me.lodeTimer.Enabled = True
        Me.lodeTimer.Interval = 1000
        '
        'txtLode
        '
        Me.txtLode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtLode.Location = New System.Drawing.Point(291, 247)
        Me.txtLode.Name = "txtLode"
        Me.txtLode.Size = New System.Drawing.Size(26, 20)
        Me.txtLode.TabIndex = 370
        Me.txtLode.Text = "0"
        Me.txtLode.Visible = False
        '
        'sndTimer
        '
        Me.sndTimer.Enabled = True
        Me.sndTimer.Interval = 700
        '
        'OvrtxtTime
        '
        Me.OvrtxtTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OvrtxtTime.Location = New System.Drawing.Point(44, 78)
        Me.OvrtxtTime.Name = "OvrtxtTime"
        Me.OvrtxtTime.Size = New System.Drawing.Size(29, 20)
        Me.OvrtxtTime.TabIndex = 371
        Me.OvrtxtTime.Text = "0"
        Me.OvrtxtTime.Visible = False
        '
        'DyOfweekTextBox
        '
        Me.DyOfweekTextBox.Location = New System.Drawing.Point(10, 673)
        Me.DyOfweekTextBox.Name = "DyOfweekTextBox"
        Me.DyOfweekTextBox.Size = New System.Drawing.Size(159, 20)
        Me.DyOfweekTextBox.TabIndex = 372
        Me.DyOfweekTextBox.Visible = False
        '
        'sowndtypeTextBox
        '
        Me.sowndtypeTextBox.Location = New System.Drawing.Point(12, 699)
        Me.sowndtypeTextBox.Name = "sowndtypeTextBox"
        Me.sowndtypeTextBox.Size = New System.Drawing.Size(159, 20)
        Me.sowndtypeTextBox.TabIndex = 373
        Me.sowndtypeTextBox.Visible = False
        '
        'dtTimeTextBox
        '
        Me.dtTimeTextBox.Location = New System.Drawing.Point(10, 621)
        Me.dtTimeTextBox.Name = "dtTimeTextBox"
        Me.dtTimeTextBox.Size = New System.Drawing.Size(159, 20)
        Me.dtTimeTextBox.TabIndex = 374
        Me.dtTimeTextBox.Visible = False
        '
        'msgTextBox
        '
        Me.msgTextBox.Location = New System.Drawing.Point(12, 725)
        Me.msgTextBox.Name = "msgTextBox"
        Me.msgTextBox.Size = New System.Drawing.Size(159, 20)
        Me.msgTextBox.TabIndex = 375
        Me.msgTextBox.Visible = False
        '
        'daynowtextBox
        '
        Me.daynowtextBox.Location = New System.Drawing.Point(12, 647)
        Me.daynowtextBox.Name = "daynowtextBox"
        Me.daynowtextBox.Size = New System.Drawing.Size(159, 20)
        Me.daynowtextBox.TabIndex = 376
        Me.daynowtextBox.Visible = False
        '
        'CntctTextbox
        '
        Me.CntctTextbox.Location = New System.Drawing.Point(12, 595)
        Me.CntctTextbox.Name = "CntctTextbox"
        Me.CntctTextbox.Size = New System.Drawing.Size(159, 20)
        Me.CntctTextbox.TabIndex = 377
        Me.CntctTextbox.Visible = False
        '
        'weakleeTextBox
        '
        Me.weakleeTextBox.Location = New System.Drawing.Point(12, 751)
        Me.weakleeTextBox.Name = "weakleeTextBox"
        Me.weakleeTextBox.Size = New System.Drawing.Size(159, 20)
        Me.weakleeTextBox.TabIndex = 379
        Me.weakleeTextBox.Visible = False
        '
        'crrntdatTextBox
        '
        Me.crrntdatTextBox.Location = New System.Drawing.Point(12, 569)
        Me.crrntdatTextBox.Name = "crrntdatTextBox"
        Me.crrntdatTextBox.Size = New System.Drawing.Size(159, 20)
        Me.crrntdatTextBox.TabIndex = 380
        Me.crrntdatTextBox.Visible = False
        '
        'crrentdayTimer
        '
        Me.crrentdayTimer.Enabled = True
        Me.crrentdayTimer.Interval = 700
        '
        'ovrlimitTimer
        '
        Me.ovrlimitTimer.Interval = 1000
        '
        'autostrtCheckBox
        '
        Me.autostrtCheckBox.AutoSize = True
        Me.autostrtCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.autostrtCheckBox.ForeColor = System.Drawing.Color.DarkGreen
        Me.autostrtCheckBox.Location = New System.Drawing.Point(424, 74)
        Me.autostrtCheckBox.Name = "autostrtCheckBox"
        Me.autostrtCheckBox.Size = New System.Drawing.Size(190, 17)
        Me.autostrtCheckBox.TabIndex = 381
        Me.autostrtCheckBox.Text = "Check to Start with Windows"
        Me.autostrtCheckBox.UseVisualStyleBackColor = True
        Me.autostrtCheckBox.Visible = False
        '
        'paidBox
        '
        Me.paidBox.AutoSize = True
        Me.paidBox.Enabled = False
        Me.paidBox.Location = New System.Drawing.Point(869, 335)
        Me.paidBox.Name = "paidBox"
        Me.paidBox.Size = New System.Drawing.Size(64, 17)
        Me.paidBox.TabIndex = 383
        Me.paidBox.Text = "paidBox"
        Me.paidBox.UseVisualStyleBackColor = True
        Me.paidBox.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'txtTime
        '
        Me.txtTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTime.Location = New System.Drawing.Point(291, 294)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.Size = New System.Drawing.Size(26, 20)
        Me.txtTime.TabIndex = 382
        Me.txtTime.Text = "0"
        Me.txtTime.Visible = False
        '
        'localregval
        '
        Me.localregval.Location = New System.Drawing.Point(1094, 210)
        Me.localregval.Name = "localregval"
        Me.localregval.Size = New System.Drawing.Size(110, 20)
        Me.localregval.TabIndex = 384
        Me.localregval.Visible = False
        '
        'usrIPaddrssBox
        '
        Me.usrIPaddrssBox.Location = New System.Drawing.Point(1094, 232)
        Me.usrIPaddrssBox.Name = "usrIPaddrssBox"
        Me.usrIPaddrssBox.Size = New System.Drawing.Size(110, 20)
        Me.usrIPaddrssBox.TabIndex = 386
        Me.usrIPaddrssBox.Visible = False
        '
        'AxSkype1
        '
        Me.AxSkype1.Enabled = True
        Me.AxSkype1.Location = New System.Drawing.Point(44, 104)
        Me.AxSkype1.Name = "AxSkype1"
        Me.AxSkype1.OcxState = CType(resources.GetObject("AxSkype1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxSkype1.Size = New System.Drawing.Size(125, 148)
        Me.AxSkype1.TabIndex = 19
        Me.AxSkype1.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(205, 405)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(93, 36)
        Me.Button1.TabIndex = 378
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'ndCheckBox
        '
        Me.ndCheckBox.AutoSize = True
        Me.ndCheckBox.Location = New System.Drawing.Point(651, 408)
        Me.ndCheckBox.Name = "ndCheckBox"
        Me.ndCheckBox.Size = New System.Drawing.Size(81, 17)
        Me.ndCheckBox.TabIndex = 388
        Me.ndCheckBox.Text = "CheckBox2"
        Me.ndCheckBox.UseVisualStyleBackColor = True
        Me.ndCheckBox.Visible = False
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.RoyalBlue
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1382, 833)
        Me.ContextMenuStrip = Me.MowseMenu
        Me.Controls.Add(Me.ndCheckBox)
        Me.Controls.Add(Me.localregval)
        Me.Controls.Add(Me.autostrtCheckBox)
        Me.Controls.Add(Me.crrntdatTextBox)
        Me.Controls.Add(Me.usrIPaddrssBox)
        Me.Controls.Add(Me.txtTime)
        Me.Controls.Add(Me.CntctTextbox)
        Me.Controls.Add(Me.paidBox)
        Me.Controls.Add(Me.weakleeTextBox)
        Me.Controls.Add(Me.daynowtextBox)
        Me.Controls.Add(Me.dtTimeTextBox)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.msgTextBox)
        Me.Controls.Add(Me.sowndtypeTextBox)
        Me.Controls.Add(Me.msgsListBox)
        Me.Controls.Add(Me.DyOfweekTextBox)
        Me.Controls.Add(Me.SetButton)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.OvrtxtTime)
        Me.Controls.Add(Me.RmdrTypComboBox)
        Me.Controls.Add(Me.rngCheckBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtLode)
        Me.Controls.Add(Me.repeteBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PlyfileButton)
        Me.Controls.Add(Me.PlyvoiceButton)
        Me.Controls.Add(Me.recrdedCheckBox)
        Me.Controls.Add(Me.abBox)
        Me.Controls.Add(Me.tmeComboBox)
        Me.Controls.Add(Me.fleTextBox)
        Me.Controls.Add(Me.BrwseButton)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.voicebox)
        Me.Controls.Add(Me.adcntctsButton)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.AxSkype1)
        Me.Controls.Add(Me.StatxtTime)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Skype Call Reminder"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MowseMenu.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.mowseMenuStrip2.ResumeLayout(False)
        CType(Me.AxSkype1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
