<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Get_Check_Options1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Get_Check_Options1))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.CANCEL_Button = New System.Windows.Forms.Button()
        Me.Update_Link = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Action_Text = New System.Windows.Forms.Label()
        Me.Testlauf = New System.Windows.Forms.Label()
        Me.Filiale = New System.Windows.Forms.Label()
        Me.Outputfilename = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FoundationIn = New System.Windows.Forms.Label()
        Me.FoundationRef = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DataLines = New System.Windows.Forms.Label()
        Me.DataLinesRef = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.MissingPackages = New System.Windows.Forms.Label()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Check_for_IE10 = New System.Windows.Forms.CheckBox()
        Me.Do_not_ignore_any = New System.Windows.Forms.CheckBox()
        Me.Num_of_Bad_Found = New System.Windows.Forms.Label()
        Me.Check_for_RSAT = New System.Windows.Forms.CheckBox()
        Me.Check_for_VPC = New System.Windows.Forms.CheckBox()
        Me.spsuperseded_NOT_RUN = New System.Windows.Forms.Label()
        Me.WUA_TEXT = New System.Windows.Forms.Label()
        Me.Check_for_CameraCodec = New System.Windows.Forms.CheckBox()
        Me.ADD_LP = New System.Windows.Forms.ListBox()
        Me.Check_Ignore_Hotfix = New System.Windows.Forms.CheckBox()
        Me.Check_for_IE11 = New System.Windows.Forms.CheckBox()
        Me.Check_for_ADFS = New System.Windows.Forms.CheckBox()
        Me.Check_for_MediaServer = New System.Windows.Forms.CheckBox()
        Me.Check_for_ServerBPA = New System.Windows.Forms.CheckBox()
        Me.Check_for_ServerAddition = New System.Windows.Forms.CheckBox()
        Me.Check_for_WIF = New System.Windows.Forms.CheckBox()
        Me.Check_for_ADLDS = New System.Windows.Forms.CheckBox()
        Me.UpdateListVersion = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.IE10_TEXT = New System.Windows.Forms.Label()
        Me.RSAT_TEXT = New System.Windows.Forms.Label()
        Me.ADLDS_TEXT = New System.Windows.Forms.Label()
        Me.WIF_TEXT = New System.Windows.Forms.Label()
        Me.VPC_TEXT = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Check_for_WUA = New System.Windows.Forms.CheckBox()
        Me.Other_Addition_TEXT = New System.Windows.Forms.Label()
        Me.Check_for_Other_Addition = New System.Windows.Forms.CheckBox()
        Me.Check_for_WinHelp = New System.Windows.Forms.CheckBox()
        Me.Check_for_LockDownManager = New System.Windows.Forms.CheckBox()
        Me.Check_for_SystemReadiness = New System.Windows.Forms.CheckBox()
        Me.Check_for_EssConnector = New System.Windows.Forms.CheckBox()
        Me.Check_for_NTBackup = New System.Windows.Forms.CheckBox()
        Me.Check_for_BrowserChoice = New System.Windows.Forms.CheckBox()
        Me.Check_for_WinMan = New System.Windows.Forms.CheckBox()
        Me.Check_for_ClientBPA = New System.Windows.Forms.CheckBox()
        Me.Check_for_WindowsActivation = New System.Windows.Forms.CheckBox()
        Me.SystemReadiness_TEXT = New System.Windows.Forms.Label()
        Me.WinMan_TEXT = New System.Windows.Forms.Label()
        Me.WinHelp_TEXT = New System.Windows.Forms.Label()
        Me.LockDownManager_TEXT = New System.Windows.Forms.Label()
        Me.EssConnector_TEXT = New System.Windows.Forms.Label()
        Me.NTBackup_TEXT = New System.Windows.Forms.Label()
        Me.BrowserChoice_TEXT = New System.Windows.Forms.Label()
        Me.WindowsActivation_TEXT = New System.Windows.Forms.Label()
        Me.ClientBPA_TEXT = New System.Windows.Forms.Label()
        Me.ADFS_TEXT = New System.Windows.Forms.Label()
        Me.MediaServer_TEXT = New System.Windows.Forms.Label()
        Me.ServerBPA_TEXT = New System.Windows.Forms.Label()
        Me.ServerAddition_TEXT = New System.Windows.Forms.Label()
        Me.IE11_TEXT = New System.Windows.Forms.Label()
        Me.CameraCodec_TEXT = New System.Windows.Forms.Label()
        Me.Check_for_DirectAccess20 = New System.Windows.Forms.CheckBox()
        Me.DirectAccess20_TEXT = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CANCEL_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(479, 576)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(162, 33)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.AutoSize = True
        Me.OK_Button.Location = New System.Drawing.Point(4, 4)
        Me.OK_Button.Margin = New System.Windows.Forms.Padding(4)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(73, 25)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Continue"
        '
        'CANCEL_Button
        '
        Me.CANCEL_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CANCEL_Button.AutoSize = True
        Me.CANCEL_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CANCEL_Button.Location = New System.Drawing.Point(85, 4)
        Me.CANCEL_Button.Margin = New System.Windows.Forms.Padding(4)
        Me.CANCEL_Button.Name = "CANCEL_Button"
        Me.CANCEL_Button.Size = New System.Drawing.Size(73, 25)
        Me.CANCEL_Button.TabIndex = 1
        Me.CANCEL_Button.Text = "Exit"
        '
        'Update_Link
        '
        Me.Update_Link.AutoSize = True
        Me.Update_Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Update_Link.Location = New System.Drawing.Point(16, 582)
        Me.Update_Link.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Update_Link.Name = "Update_Link"
        Me.Update_Link.Size = New System.Drawing.Size(161, 20)
        Me.Update_Link.TabIndex = 1
        Me.Update_Link.TabStop = True
        Me.Update_Link.Text = "check for new version"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 164)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 18)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select Additions"
        '
        'Action_Text
        '
        Me.Action_Text.AutoSize = True
        Me.Action_Text.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Action_Text.Location = New System.Drawing.Point(16, 503)
        Me.Action_Text.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Action_Text.Name = "Action_Text"
        Me.Action_Text.Size = New System.Drawing.Size(186, 18)
        Me.Action_Text.TabIndex = 3
        Me.Action_Text.Text = "Creating BRITENIX-Outputfile:"
        Me.Action_Text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Testlauf
        '
        Me.Testlauf.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Testlauf.ForeColor = System.Drawing.Color.Red
        Me.Testlauf.Location = New System.Drawing.Point(185, 8)
        Me.Testlauf.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Testlauf.Name = "Testlauf"
        Me.Testlauf.Size = New System.Drawing.Size(344, 32)
        Me.Testlauf.TabIndex = 4
        Me.Testlauf.Text = "Select Check Options 1"
        Me.Testlauf.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Filiale
        '
        Me.Filiale.AutoSize = True
        Me.Filiale.Font = New System.Drawing.Font("Microsoft Sans Serif", 28.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filiale.Location = New System.Drawing.Point(528, 8)
        Me.Filiale.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Filiale.Name = "Filiale"
        Me.Filiale.Size = New System.Drawing.Size(108, 48)
        Me.Filiale.TabIndex = 5
        Me.Filiale.Text = "BRITENIX"
        '
        'Outputfilename
        '
        Me.Outputfilename.AutoSize = True
        Me.Outputfilename.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Outputfilename.ForeColor = System.Drawing.Color.Blue
        Me.Outputfilename.Location = New System.Drawing.Point(87, 523)
        Me.Outputfilename.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Outputfilename.Name = "Outputfilename"
        Me.Outputfilename.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Outputfilename.Size = New System.Drawing.Size(112, 17)
        Me.Outputfilename.TabIndex = 13
        Me.Outputfilename.Text = "OutputFilename"
        Me.Outputfilename.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(19, 544)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(618, 26)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 63)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(216, 16)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Foundation Type of InputFile :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 87)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(228, 16)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Foundation Type of Reference :"
        '
        'FoundationIn
        '
        Me.FoundationIn.AutoSize = True
        Me.FoundationIn.BackColor = System.Drawing.SystemColors.Control
        Me.FoundationIn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FoundationIn.ForeColor = System.Drawing.Color.Blue
        Me.FoundationIn.Location = New System.Drawing.Point(243, 63)
        Me.FoundationIn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FoundationIn.Name = "FoundationIn"
        Me.FoundationIn.Size = New System.Drawing.Size(101, 16)
        Me.FoundationIn.TabIndex = 17
        Me.FoundationIn.Text = "FoundationIn"
        '
        'FoundationRef
        '
        Me.FoundationRef.AutoSize = True
        Me.FoundationRef.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FoundationRef.ForeColor = System.Drawing.Color.Blue
        Me.FoundationRef.Location = New System.Drawing.Point(243, 87)
        Me.FoundationRef.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FoundationRef.Name = "FoundationRef"
        Me.FoundationRef.Size = New System.Drawing.Size(112, 16)
        Me.FoundationRef.TabIndex = 18
        Me.FoundationRef.Text = "FoundationRef"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(389, 63)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 16)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Packages found :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(389, 87)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 16)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Packages found :"
        '
        'DataLines
        '
        Me.DataLines.AutoSize = True
        Me.DataLines.BackColor = System.Drawing.SystemColors.Control
        Me.DataLines.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataLines.ForeColor = System.Drawing.Color.Blue
        Me.DataLines.Location = New System.Drawing.Point(522, 63)
        Me.DataLines.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.DataLines.Name = "DataLines"
        Me.DataLines.Size = New System.Drawing.Size(73, 16)
        Me.DataLines.TabIndex = 21
        Me.DataLines.Text = "Datalines"
        '
        'DataLinesRef
        '
        Me.DataLinesRef.AutoSize = True
        Me.DataLinesRef.BackColor = System.Drawing.SystemColors.Control
        Me.DataLinesRef.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataLinesRef.ForeColor = System.Drawing.Color.Blue
        Me.DataLinesRef.Location = New System.Drawing.Point(522, 87)
        Me.DataLinesRef.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.DataLinesRef.Name = "DataLinesRef"
        Me.DataLinesRef.Size = New System.Drawing.Size(97, 16)
        Me.DataLinesRef.TabIndex = 22
        Me.DataLinesRef.Text = "DatalinesRef"
        Me.ToolTip1.SetToolTip(Me.DataLinesRef, "Packages in Reference + Extra Packages - ignored Packages")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(389, 115)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 16)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Missing :"
        Me.Label8.Visible = False
        '
        'MissingPackages
        '
        Me.MissingPackages.AutoSize = True
        Me.MissingPackages.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MissingPackages.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MissingPackages.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MissingPackages.ForeColor = System.Drawing.Color.Blue
        Me.MissingPackages.Location = New System.Drawing.Point(526, 113)
        Me.MissingPackages.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MissingPackages.Name = "MissingPackages"
        Me.MissingPackages.Size = New System.Drawing.Size(70, 21)
        Me.MissingPackages.TabIndex = 24
        Me.MissingPackages.Text = "Missing"
        Me.MissingPackages.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MissingPackages.Visible = False
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Image = My.Resources.Resources.Jallevel_Update_Checker1
        Me.LogoPictureBox.Location = New System.Drawing.Point(16, 8)
        Me.LogoPictureBox.Margin = New System.Windows.Forms.Padding(2)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(154, 49)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoPictureBox.TabIndex = 6
        Me.LogoPictureBox.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 250
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.StripAmpersands = True
        '
        'Check_for_IE10
        '
        Me.Check_for_IE10.AutoSize = True
        Me.Check_for_IE10.Enabled = False
        Me.Check_for_IE10.Location = New System.Drawing.Point(35, 190)
        Me.Check_for_IE10.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_IE10.Name = "Check_for_IE10"
        Me.Check_for_IE10.Size = New System.Drawing.Size(52, 19)
        Me.Check_for_IE10.TabIndex = 35
        Me.Check_for_IE10.Text = "IE&10"
        Me.ToolTip1.SetToolTip(Me.Check_for_IE10, "IE11 not found. You cannot uncheck this.")
        Me.Check_for_IE10.UseVisualStyleBackColor = True
        '
        'Do_not_ignore_any
        '
        Me.Do_not_ignore_any.AutoSize = True
        Me.Do_not_ignore_any.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Do_not_ignore_any.Location = New System.Drawing.Point(152, 165)
        Me.Do_not_ignore_any.Margin = New System.Windows.Forms.Padding(4)
        Me.Do_not_ignore_any.Name = "Do_not_ignore_any"
        Me.Do_not_ignore_any.Size = New System.Drawing.Size(284, 20)
        Me.Do_not_ignore_any.TabIndex = 37
        Me.Do_not_ignore_any.Text = "Don't &ignore any packages of the reference"
        Me.ToolTip1.SetToolTip(Me.Do_not_ignore_any, "BRITENIX normally ignores some packages of the reference with low relevance." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This optio" & _
        "n should only be checked for special purposes.")
        Me.Do_not_ignore_any.UseVisualStyleBackColor = True
        '
        'Num_of_Bad_Found
        '
        Me.Num_of_Bad_Found.AutoSize = True
        Me.Num_of_Bad_Found.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Num_of_Bad_Found.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Num_of_Bad_Found.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Num_of_Bad_Found.ForeColor = System.Drawing.Color.Red
        Me.Num_of_Bad_Found.Location = New System.Drawing.Point(526, 143)
        Me.Num_of_Bad_Found.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Num_of_Bad_Found.Name = "Num_of_Bad_Found"
        Me.Num_of_Bad_Found.Size = New System.Drawing.Size(2, 21)
        Me.Num_of_Bad_Found.TabIndex = 41
        Me.Num_of_Bad_Found.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Num_of_Bad_Found, "Number of BAD packages found." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "BRITENIX is in a B" & _
        "AD-repair mode." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Most of the features are disabled." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.Num_of_Bad_Found.Visible = False
        '
        'Check_for_RSAT
        '
        Me.Check_for_RSAT.AutoSize = True
        Me.Check_for_RSAT.Enabled = False
        Me.Check_for_RSAT.Location = New System.Drawing.Point(35, 242)
        Me.Check_for_RSAT.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_RSAT.Name = "Check_for_RSAT"
        Me.Check_for_RSAT.Size = New System.Drawing.Size(58, 19)
        Me.Check_for_RSAT.TabIndex = 34
        Me.Check_for_RSAT.Text = "&RSAT"
        Me.ToolTip1.SetToolTip(Me.Check_for_RSAT, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.Check_for_RSAT.UseVisualStyleBackColor = True
        '
        'Check_for_VPC
        '
        Me.Check_for_VPC.AutoSize = True
        Me.Check_for_VPC.Enabled = False
        Me.Check_for_VPC.Location = New System.Drawing.Point(35, 294)
        Me.Check_for_VPC.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_VPC.Name = "Check_for_VPC"
        Me.Check_for_VPC.Size = New System.Drawing.Size(50, 19)
        Me.Check_for_VPC.TabIndex = 48
        Me.Check_for_VPC.Text = "&VPC"
        Me.ToolTip1.SetToolTip(Me.Check_for_VPC, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.Check_for_VPC.UseVisualStyleBackColor = True
        Me.Check_for_VPC.Visible = False
        '
        'spsuperseded_NOT_RUN
        '
        Me.spsuperseded_NOT_RUN.AutoSize = True
        Me.spsuperseded_NOT_RUN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spsuperseded_NOT_RUN.ForeColor = System.Drawing.Color.Red
        Me.spsuperseded_NOT_RUN.Location = New System.Drawing.Point(60, 107)
        Me.spsuperseded_NOT_RUN.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.spsuperseded_NOT_RUN.Name = "spsuperseded_NOT_RUN"
        Me.spsuperseded_NOT_RUN.Size = New System.Drawing.Size(219, 22)
        Me.spsuperseded_NOT_RUN.TabIndex = 52
        Me.spsuperseded_NOT_RUN.Text = "OLD beta packages found"
        Me.ToolTip1.SetToolTip(Me.spsuperseded_NOT_RUN, "BETA packages are not removed")
        '
        'WUA_TEXT
        '
        Me.WUA_TEXT.AutoSize = True
        Me.WUA_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.WUA_TEXT.Location = New System.Drawing.Point(149, 348)
        Me.WUA_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.WUA_TEXT.Name = "WUA_TEXT"
        Me.WUA_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.WUA_TEXT.TabIndex = 54
        Me.WUA_TEXT.Text = "not found"
        Me.ToolTip1.SetToolTip(Me.WUA_TEXT, "Only needed if WSUS is used")
        Me.WUA_TEXT.Visible = False
        '
        'Check_for_CameraCodec
        '
        Me.Check_for_CameraCodec.AutoSize = True
        Me.Check_for_CameraCodec.Enabled = False
        Me.Check_for_CameraCodec.Location = New System.Drawing.Point(414, 476)
        Me.Check_for_CameraCodec.Margin = New System.Windows.Forms.Padding(4, 4, 0, 4)
        Me.Check_for_CameraCodec.Name = "Check_for_CameraCodec"
        Me.Check_for_CameraCodec.Size = New System.Drawing.Size(109, 19)
        Me.Check_for_CameraCodec.TabIndex = 84
        Me.Check_for_CameraCodec.Text = "Camera Codec"
        Me.ToolTip1.SetToolTip(Me.Check_for_CameraCodec, "Bulldozer Performance update")
        Me.Check_for_CameraCodec.UseVisualStyleBackColor = True
        '
        'ADD_LP
        '
        Me.ADD_LP.FormattingEnabled = True
        Me.ADD_LP.Location = New System.Drawing.Point(260, 236)
        Me.ADD_LP.Margin = New System.Windows.Forms.Padding(4)
        Me.ADD_LP.Name = "ADD_LP"
        Me.ADD_LP.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ADD_LP.Size = New System.Drawing.Size(61, 69)
        Me.ADD_LP.TabIndex = 90
        Me.ToolTip1.SetToolTip(Me.ADD_LP, "You can add (not remove) LPs here")
        Me.ADD_LP.Visible = False
        '
        'Check_Ignore_Hotfix
        '
        Me.Check_Ignore_Hotfix.AutoSize = True
        Me.Check_Ignore_Hotfix.Enabled = False
        Me.Check_Ignore_Hotfix.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_Ignore_Hotfix.Location = New System.Drawing.Point(14, 139)
        Me.Check_Ignore_Hotfix.Name = "Check_Ignore_Hotfix"
        Me.Check_Ignore_Hotfix.Size = New System.Drawing.Size(117, 20)
        Me.Check_Ignore_Hotfix.TabIndex = 101
        Me.Check_Ignore_Hotfix.Text = "Ignore Hotfixes"
        Me.ToolTip1.SetToolTip(Me.Check_Ignore_Hotfix, "BRITENIX normally includes all all hotfixes." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use this option, if you want to i" & _
        "gnore them.")
        Me.Check_Ignore_Hotfix.UseVisualStyleBackColor = True
        Me.Check_Ignore_Hotfix.Visible = False
        '
        'Check_for_IE11
        '
        Me.Check_for_IE11.AutoSize = True
        Me.Check_for_IE11.Location = New System.Drawing.Point(35, 216)
        Me.Check_for_IE11.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_IE11.Name = "Check_for_IE11"
        Me.Check_for_IE11.Size = New System.Drawing.Size(52, 19)
        Me.Check_for_IE11.TabIndex = 88
        Me.Check_for_IE11.Text = "IE&11"
        Me.Check_for_IE11.UseVisualStyleBackColor = True
        Me.Check_for_IE11.Visible = False
        '
        'Check_for_ADFS
        '
        Me.Check_for_ADFS.AutoSize = True
        Me.Check_for_ADFS.Enabled = False
        Me.Check_for_ADFS.Location = New System.Drawing.Point(57, 424)
        Me.Check_for_ADFS.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_ADFS.Name = "Check_for_ADFS"
        Me.Check_for_ADFS.Size = New System.Drawing.Size(78, 19)
        Me.Check_for_ADFS.TabIndex = 65
        Me.Check_for_ADFS.Text = "ADFS 2.1"
        Me.Check_for_ADFS.UseVisualStyleBackColor = True
        Me.Check_for_ADFS.Visible = False
        '
        'Check_for_MediaServer
        '
        Me.Check_for_MediaServer.AutoSize = True
        Me.Check_for_MediaServer.Enabled = False
        Me.Check_for_MediaServer.Location = New System.Drawing.Point(57, 450)
        Me.Check_for_MediaServer.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_MediaServer.Name = "Check_for_MediaServer"
        Me.Check_for_MediaServer.Size = New System.Drawing.Size(100, 19)
        Me.Check_for_MediaServer.TabIndex = 66
        Me.Check_for_MediaServer.Text = "Media Server"
        Me.Check_for_MediaServer.UseVisualStyleBackColor = True
        Me.Check_for_MediaServer.Visible = False
        '
        'Check_for_ServerBPA
        '
        Me.Check_for_ServerBPA.AutoSize = True
        Me.Check_for_ServerBPA.Enabled = False
        Me.Check_for_ServerBPA.Location = New System.Drawing.Point(57, 476)
        Me.Check_for_ServerBPA.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_ServerBPA.Name = "Check_for_ServerBPA"
        Me.Check_for_ServerBPA.Size = New System.Drawing.Size(85, 19)
        Me.Check_for_ServerBPA.TabIndex = 67
        Me.Check_for_ServerBPA.Text = "ServerBPA"
        Me.Check_for_ServerBPA.UseVisualStyleBackColor = True
        Me.Check_for_ServerBPA.Visible = False
        '
        'Check_for_ServerAddition
        '
        Me.Check_for_ServerAddition.AutoSize = True
        Me.Check_for_ServerAddition.Enabled = False
        Me.Check_for_ServerAddition.Location = New System.Drawing.Point(35, 398)
        Me.Check_for_ServerAddition.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_ServerAddition.Name = "Check_for_ServerAddition"
        Me.Check_for_ServerAddition.Size = New System.Drawing.Size(139, 19)
        Me.Check_for_ServerAddition.TabIndex = 36
        Me.Check_for_ServerAddition.Text = "ALL &Server Additions"
        Me.Check_for_ServerAddition.UseVisualStyleBackColor = True
        Me.Check_for_ServerAddition.Visible = False
        '
        'Check_for_WIF
        '
        Me.Check_for_WIF.AutoSize = True
        Me.Check_for_WIF.Enabled = False
        Me.Check_for_WIF.Location = New System.Drawing.Point(35, 320)
        Me.Check_for_WIF.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_WIF.Name = "Check_for_WIF"
        Me.Check_for_WIF.Size = New System.Drawing.Size(48, 19)
        Me.Check_for_WIF.TabIndex = 46
        Me.Check_for_WIF.Text = "&WIF"
        Me.Check_for_WIF.UseVisualStyleBackColor = True
        Me.Check_for_WIF.Visible = False
        '
        'Check_for_ADLDS
        '
        Me.Check_for_ADLDS.AutoSize = True
        Me.Check_for_ADLDS.Enabled = False
        Me.Check_for_ADLDS.Location = New System.Drawing.Point(35, 268)
        Me.Check_for_ADLDS.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_ADLDS.Name = "Check_for_ADLDS"
        Me.Check_for_ADLDS.Size = New System.Drawing.Size(70, 19)
        Me.Check_for_ADLDS.TabIndex = 33
        Me.Check_for_ADLDS.Text = "&AD LDS"
        Me.Check_for_ADLDS.UseVisualStyleBackColor = True
        Me.Check_for_ADLDS.Visible = False
        '
        'UpdateListVersion
        '
        Me.UpdateListVersion.AutoSize = True
        Me.UpdateListVersion.BackColor = System.Drawing.Color.DarkBlue
        Me.UpdateListVersion.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateListVersion.ForeColor = System.Drawing.Color.White
        Me.UpdateListVersion.Location = New System.Drawing.Point(246, 582)
        Me.UpdateListVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.UpdateListVersion.Name = "UpdateListVersion"
        Me.UpdateListVersion.Size = New System.Drawing.Size(149, 19)
        Me.UpdateListVersion.TabIndex = 32
        Me.UpdateListVersion.Text = "Update 2014-09-09"
        Me.UpdateListVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(389, 146)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(45, 16)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "BAD :"
        Me.Label14.Visible = False
        '
        'IE10_TEXT
        '
        Me.IE10_TEXT.AutoSize = True
        Me.IE10_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.IE10_TEXT.Location = New System.Drawing.Point(149, 192)
        Me.IE10_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.IE10_TEXT.Name = "IE10_TEXT"
        Me.IE10_TEXT.Size = New System.Drawing.Size(86, 15)
        Me.IE10_TEXT.TabIndex = 42
        Me.IE10_TEXT.Text = "IE11 not found"
        Me.IE10_TEXT.Visible = False
        '
        'RSAT_TEXT
        '
        Me.RSAT_TEXT.AutoSize = True
        Me.RSAT_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.RSAT_TEXT.Location = New System.Drawing.Point(149, 244)
        Me.RSAT_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.RSAT_TEXT.Name = "RSAT_TEXT"
        Me.RSAT_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.RSAT_TEXT.TabIndex = 43
        Me.RSAT_TEXT.Text = "not found"
        Me.RSAT_TEXT.Visible = False
        '
        'ADLDS_TEXT
        '
        Me.ADLDS_TEXT.AutoSize = True
        Me.ADLDS_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.ADLDS_TEXT.Location = New System.Drawing.Point(149, 270)
        Me.ADLDS_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ADLDS_TEXT.Name = "ADLDS_TEXT"
        Me.ADLDS_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.ADLDS_TEXT.TabIndex = 44
        Me.ADLDS_TEXT.Text = "not found"
        Me.ADLDS_TEXT.Visible = False
        '
        'WIF_TEXT
        '
        Me.WIF_TEXT.AutoSize = True
        Me.WIF_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.WIF_TEXT.Location = New System.Drawing.Point(149, 322)
        Me.WIF_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.WIF_TEXT.Name = "WIF_TEXT"
        Me.WIF_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.WIF_TEXT.TabIndex = 47
        Me.WIF_TEXT.Text = "not found"
        Me.WIF_TEXT.Visible = False
        '
        'VPC_TEXT
        '
        Me.VPC_TEXT.AutoSize = True
        Me.VPC_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.VPC_TEXT.Location = New System.Drawing.Point(149, 296)
        Me.VPC_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.VPC_TEXT.Name = "VPC_TEXT"
        Me.VPC_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.VPC_TEXT.TabIndex = 49
        Me.VPC_TEXT.Text = "not found"
        Me.VPC_TEXT.Visible = False
        '
        'Check_for_WUA
        '
        Me.Check_for_WUA.AutoSize = True
        Me.Check_for_WUA.Enabled = False
        Me.Check_for_WUA.Location = New System.Drawing.Point(35, 346)
        Me.Check_for_WUA.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_WUA.Name = "Check_for_WUA"
        Me.Check_for_WUA.Size = New System.Drawing.Size(54, 19)
        Me.Check_for_WUA.TabIndex = 53
        Me.Check_for_WUA.Text = "W&UA"
        Me.Check_for_WUA.UseVisualStyleBackColor = True
        Me.Check_for_WUA.Visible = False
        '
        'Other_Addition_TEXT
        '
        Me.Other_Addition_TEXT.AutoSize = True
        Me.Other_Addition_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.Other_Addition_TEXT.Location = New System.Drawing.Point(411, 216)
        Me.Other_Addition_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Other_Addition_TEXT.Name = "Other_Addition_TEXT"
        Me.Other_Addition_TEXT.Size = New System.Drawing.Size(141, 15)
        Me.Other_Addition_TEXT.TabIndex = 57
        Me.Other_Addition_TEXT.Text = "no Other Additions found"
        Me.Other_Addition_TEXT.Visible = False
        '
        'Check_for_Other_Addition
        '
        Me.Check_for_Other_Addition.AutoSize = True
        Me.Check_for_Other_Addition.Enabled = False
        Me.Check_for_Other_Addition.Location = New System.Drawing.Point(392, 190)
        Me.Check_for_Other_Addition.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_Other_Addition.Name = "Check_for_Other_Addition"
        Me.Check_for_Other_Addition.Size = New System.Drawing.Size(135, 19)
        Me.Check_for_Other_Addition.TabIndex = 56
        Me.Check_for_Other_Addition.Text = "ALL &other  Additions"
        Me.Check_for_Other_Addition.UseVisualStyleBackColor = True
        '
        'Check_for_WinHelp
        '
        Me.Check_for_WinHelp.AutoSize = True
        Me.Check_for_WinHelp.Enabled = False
        Me.Check_for_WinHelp.Location = New System.Drawing.Point(414, 268)
        Me.Check_for_WinHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_WinHelp.Name = "Check_for_WinHelp"
        Me.Check_for_WinHelp.Size = New System.Drawing.Size(74, 19)
        Me.Check_for_WinHelp.TabIndex = 58
        Me.Check_for_WinHelp.Text = "WinHelp"
        Me.Check_for_WinHelp.UseVisualStyleBackColor = True
        '
        'Check_for_LockDownManager
        '
        Me.Check_for_LockDownManager.AutoSize = True
        Me.Check_for_LockDownManager.Enabled = False
        Me.Check_for_LockDownManager.Location = New System.Drawing.Point(414, 294)
        Me.Check_for_LockDownManager.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_LockDownManager.Name = "Check_for_LockDownManager"
        Me.Check_for_LockDownManager.Size = New System.Drawing.Size(138, 19)
        Me.Check_for_LockDownManager.TabIndex = 59
        Me.Check_for_LockDownManager.Text = "LockDown Manager"
        Me.Check_for_LockDownManager.UseVisualStyleBackColor = True
        '
        'Check_for_SystemReadiness
        '
        Me.Check_for_SystemReadiness.AutoSize = True
        Me.Check_for_SystemReadiness.Enabled = False
        Me.Check_for_SystemReadiness.Location = New System.Drawing.Point(414, 372)
        Me.Check_for_SystemReadiness.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_SystemReadiness.Name = "Check_for_SystemReadiness"
        Me.Check_for_SystemReadiness.Size = New System.Drawing.Size(126, 19)
        Me.Check_for_SystemReadiness.TabIndex = 60
        Me.Check_for_SystemReadiness.Text = "SystemReadiness"
        Me.Check_for_SystemReadiness.UseVisualStyleBackColor = True
        Me.Check_for_SystemReadiness.Visible = False
        '
        'Check_for_EssConnector
        '
        Me.Check_for_EssConnector.AutoSize = True
        Me.Check_for_EssConnector.Enabled = False
        Me.Check_for_EssConnector.Location = New System.Drawing.Point(414, 320)
        Me.Check_for_EssConnector.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_EssConnector.Name = "Check_for_EssConnector"
        Me.Check_for_EssConnector.Size = New System.Drawing.Size(147, 19)
        Me.Check_for_EssConnector.TabIndex = 61
        Me.Check_for_EssConnector.Text = "Server Ess. Connector"
        Me.Check_for_EssConnector.UseVisualStyleBackColor = True
        Me.Check_for_EssConnector.Visible = False
        '
        'Check_for_NTBackup
        '
        Me.Check_for_NTBackup.AutoSize = True
        Me.Check_for_NTBackup.Enabled = False
        Me.Check_for_NTBackup.Location = New System.Drawing.Point(414, 346)
        Me.Check_for_NTBackup.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_NTBackup.Name = "Check_for_NTBackup"
        Me.Check_for_NTBackup.Size = New System.Drawing.Size(84, 19)
        Me.Check_for_NTBackup.TabIndex = 62
        Me.Check_for_NTBackup.Text = "NTBackup"
        Me.Check_for_NTBackup.UseVisualStyleBackColor = True
        Me.Check_for_NTBackup.Visible = False
        '
        'Check_for_BrowserChoice
        '
        Me.Check_for_BrowserChoice.AutoSize = True
        Me.Check_for_BrowserChoice.Enabled = False
        Me.Check_for_BrowserChoice.Location = New System.Drawing.Point(414, 242)
        Me.Check_for_BrowserChoice.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_BrowserChoice.Name = "Check_for_BrowserChoice"
        Me.Check_for_BrowserChoice.Size = New System.Drawing.Size(110, 19)
        Me.Check_for_BrowserChoice.TabIndex = 63
        Me.Check_for_BrowserChoice.Text = "BrowserChoice"
        Me.Check_for_BrowserChoice.UseVisualStyleBackColor = True
        '
        'Check_for_WinMan
        '
        Me.Check_for_WinMan.AutoSize = True
        Me.Check_for_WinMan.Enabled = False
        Me.Check_for_WinMan.Location = New System.Drawing.Point(414, 450)
        Me.Check_for_WinMan.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_WinMan.Name = "Check_for_WinMan"
        Me.Check_for_WinMan.Size = New System.Drawing.Size(166, 19)
        Me.Check_for_WinMan.TabIndex = 64
        Me.Check_for_WinMan.Text = "Management Framework"
        Me.Check_for_WinMan.UseVisualStyleBackColor = True
        Me.Check_for_WinMan.Visible = False
        '
        'Check_for_ClientBPA
        '
        Me.Check_for_ClientBPA.AutoSize = True
        Me.Check_for_ClientBPA.Enabled = False
        Me.Check_for_ClientBPA.Location = New System.Drawing.Point(414, 424)
        Me.Check_for_ClientBPA.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_ClientBPA.Name = "Check_for_ClientBPA"
        Me.Check_for_ClientBPA.Size = New System.Drawing.Size(81, 19)
        Me.Check_for_ClientBPA.TabIndex = 68
        Me.Check_for_ClientBPA.Text = "ClientBPA"
        Me.Check_for_ClientBPA.UseVisualStyleBackColor = True
        Me.Check_for_ClientBPA.Visible = False
        '
        'Check_for_WindowsActivation
        '
        Me.Check_for_WindowsActivation.AutoSize = True
        Me.Check_for_WindowsActivation.Enabled = False
        Me.Check_for_WindowsActivation.Location = New System.Drawing.Point(414, 398)
        Me.Check_for_WindowsActivation.Margin = New System.Windows.Forms.Padding(4)
        Me.Check_for_WindowsActivation.Name = "Check_for_WindowsActivation"
        Me.Check_for_WindowsActivation.Size = New System.Drawing.Size(128, 19)
        Me.Check_for_WindowsActivation.TabIndex = 69
        Me.Check_for_WindowsActivation.Text = "WindowsActivation"
        Me.Check_for_WindowsActivation.UseVisualStyleBackColor = True
        Me.Check_for_WindowsActivation.Visible = False
        '
        'SystemReadiness_TEXT
        '
        Me.SystemReadiness_TEXT.AutoSize = True
        Me.SystemReadiness_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.SystemReadiness_TEXT.Location = New System.Drawing.Point(572, 374)
        Me.SystemReadiness_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.SystemReadiness_TEXT.Name = "SystemReadiness_TEXT"
        Me.SystemReadiness_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.SystemReadiness_TEXT.TabIndex = 70
        Me.SystemReadiness_TEXT.Text = "not found"
        Me.SystemReadiness_TEXT.Visible = False
        '
        'WinMan_TEXT
        '
        Me.WinMan_TEXT.AutoSize = True
        Me.WinMan_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.WinMan_TEXT.Location = New System.Drawing.Point(572, 452)
        Me.WinMan_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.WinMan_TEXT.Name = "WinMan_TEXT"
        Me.WinMan_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.WinMan_TEXT.TabIndex = 71
        Me.WinMan_TEXT.Text = "not found"
        Me.WinMan_TEXT.Visible = False
        '
        'WinHelp_TEXT
        '
        Me.WinHelp_TEXT.AutoSize = True
        Me.WinHelp_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.WinHelp_TEXT.Location = New System.Drawing.Point(572, 270)
        Me.WinHelp_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.WinHelp_TEXT.Name = "WinHelp_TEXT"
        Me.WinHelp_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.WinHelp_TEXT.TabIndex = 72
        Me.WinHelp_TEXT.Text = "not found"
        '
        'LockDownManager_TEXT
        '
        Me.LockDownManager_TEXT.AutoSize = True
        Me.LockDownManager_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.LockDownManager_TEXT.Location = New System.Drawing.Point(572, 296)
        Me.LockDownManager_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LockDownManager_TEXT.Name = "LockDownManager_TEXT"
        Me.LockDownManager_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.LockDownManager_TEXT.TabIndex = 73
        Me.LockDownManager_TEXT.Text = "not found"
        '
        'EssConnector_TEXT
        '
        Me.EssConnector_TEXT.AutoSize = True
        Me.EssConnector_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.EssConnector_TEXT.Location = New System.Drawing.Point(572, 322)
        Me.EssConnector_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.EssConnector_TEXT.Name = "EssConnector_TEXT"
        Me.EssConnector_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.EssConnector_TEXT.TabIndex = 74
        Me.EssConnector_TEXT.Text = "not found"
        Me.EssConnector_TEXT.Visible = False
        '
        'NTBackup_TEXT
        '
        Me.NTBackup_TEXT.AutoSize = True
        Me.NTBackup_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.NTBackup_TEXT.Location = New System.Drawing.Point(572, 348)
        Me.NTBackup_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NTBackup_TEXT.Name = "NTBackup_TEXT"
        Me.NTBackup_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.NTBackup_TEXT.TabIndex = 75
        Me.NTBackup_TEXT.Text = "not found"
        Me.NTBackup_TEXT.Visible = False
        '
        'BrowserChoice_TEXT
        '
        Me.BrowserChoice_TEXT.AutoSize = True
        Me.BrowserChoice_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.BrowserChoice_TEXT.Location = New System.Drawing.Point(572, 244)
        Me.BrowserChoice_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.BrowserChoice_TEXT.Name = "BrowserChoice_TEXT"
        Me.BrowserChoice_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.BrowserChoice_TEXT.TabIndex = 76
        Me.BrowserChoice_TEXT.Text = "not found"
        Me.BrowserChoice_TEXT.Visible = False
        '
        'WindowsActivation_TEXT
        '
        Me.WindowsActivation_TEXT.AutoSize = True
        Me.WindowsActivation_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.WindowsActivation_TEXT.Location = New System.Drawing.Point(572, 400)
        Me.WindowsActivation_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.WindowsActivation_TEXT.Name = "WindowsActivation_TEXT"
        Me.WindowsActivation_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.WindowsActivation_TEXT.TabIndex = 77
        Me.WindowsActivation_TEXT.Text = "not found"
        Me.WindowsActivation_TEXT.Visible = False
        '
        'ClientBPA_TEXT
        '
        Me.ClientBPA_TEXT.AutoSize = True
        Me.ClientBPA_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.ClientBPA_TEXT.Location = New System.Drawing.Point(572, 426)
        Me.ClientBPA_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ClientBPA_TEXT.Name = "ClientBPA_TEXT"
        Me.ClientBPA_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.ClientBPA_TEXT.TabIndex = 78
        Me.ClientBPA_TEXT.Text = "not found"
        Me.ClientBPA_TEXT.Visible = False
        '
        'ADFS_TEXT
        '
        Me.ADFS_TEXT.AutoSize = True
        Me.ADFS_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.ADFS_TEXT.Location = New System.Drawing.Point(193, 426)
        Me.ADFS_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ADFS_TEXT.Name = "ADFS_TEXT"
        Me.ADFS_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.ADFS_TEXT.TabIndex = 79
        Me.ADFS_TEXT.Text = "not found"
        Me.ADFS_TEXT.Visible = False
        '
        'MediaServer_TEXT
        '
        Me.MediaServer_TEXT.AutoSize = True
        Me.MediaServer_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.MediaServer_TEXT.Location = New System.Drawing.Point(193, 452)
        Me.MediaServer_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MediaServer_TEXT.Name = "MediaServer_TEXT"
        Me.MediaServer_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.MediaServer_TEXT.TabIndex = 80
        Me.MediaServer_TEXT.Text = "not found"
        Me.MediaServer_TEXT.Visible = False
        '
        'ServerBPA_TEXT
        '
        Me.ServerBPA_TEXT.AutoSize = True
        Me.ServerBPA_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.ServerBPA_TEXT.Location = New System.Drawing.Point(193, 478)
        Me.ServerBPA_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ServerBPA_TEXT.Name = "ServerBPA_TEXT"
        Me.ServerBPA_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.ServerBPA_TEXT.TabIndex = 81
        Me.ServerBPA_TEXT.Text = "not found"
        Me.ServerBPA_TEXT.Visible = False
        '
        'ServerAddition_TEXT
        '
        Me.ServerAddition_TEXT.AutoSize = True
        Me.ServerAddition_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.ServerAddition_TEXT.Location = New System.Drawing.Point(177, 400)
        Me.ServerAddition_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ServerAddition_TEXT.Name = "ServerAddition_TEXT"
        Me.ServerAddition_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.ServerAddition_TEXT.TabIndex = 82
        Me.ServerAddition_TEXT.Text = "not found"
        Me.ServerAddition_TEXT.Visible = False
        '
        'IE11_TEXT
        '
        Me.IE11_TEXT.AutoSize = True
        Me.IE11_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.IE11_TEXT.Location = New System.Drawing.Point(149, 218)
        Me.IE11_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.IE11_TEXT.Name = "IE11_TEXT"
        Me.IE11_TEXT.Size = New System.Drawing.Size(69, 15)
        Me.IE11_TEXT.TabIndex = 83
        Me.IE11_TEXT.Text = "IE11 found "
        Me.IE11_TEXT.Visible = False
        '
        'CameraCodec_TEXT
        '
        Me.CameraCodec_TEXT.AutoSize = True
        Me.CameraCodec_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.CameraCodec_TEXT.Location = New System.Drawing.Point(572, 478)
        Me.CameraCodec_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.CameraCodec_TEXT.Name = "CameraCodec_TEXT"
        Me.CameraCodec_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.CameraCodec_TEXT.TabIndex = 85
        Me.CameraCodec_TEXT.Text = "not found"
        '
        'Check_for_DirectAccess20
        '
        Me.Check_for_DirectAccess20.AutoSize = True
        Me.Check_for_DirectAccess20.Enabled = False
        Me.Check_for_DirectAccess20.Location = New System.Drawing.Point(414, 502)
        Me.Check_for_DirectAccess20.Margin = New System.Windows.Forms.Padding(4, 4, 0, 4)
        Me.Check_for_DirectAccess20.Name = "Check_for_DirectAccess20"
        Me.Check_for_DirectAccess20.Size = New System.Drawing.Size(120, 19)
        Me.Check_for_DirectAccess20.TabIndex = 86
        Me.Check_for_DirectAccess20.Text = "Direct Access 2.0"
        Me.Check_for_DirectAccess20.UseVisualStyleBackColor = True
        Me.Check_for_DirectAccess20.Visible = False
        '
        'DirectAccess20_TEXT
        '
        Me.DirectAccess20_TEXT.AutoSize = True
        Me.DirectAccess20_TEXT.ForeColor = System.Drawing.Color.Blue
        Me.DirectAccess20_TEXT.Location = New System.Drawing.Point(572, 504)
        Me.DirectAccess20_TEXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.DirectAccess20_TEXT.Name = "DirectAccess20_TEXT"
        Me.DirectAccess20_TEXT.Size = New System.Drawing.Size(58, 15)
        Me.DirectAccess20_TEXT.TabIndex = 87
        Me.DirectAccess20_TEXT.Text = "not found"
        Me.DirectAccess20_TEXT.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(242, 218)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 16)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = "Add  IE11  LPs"
        Me.Label2.Visible = False
        '
        'Get_Check_Options1
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(106.0!, 106.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.CANCEL_Button
        Me.ClientSize = New System.Drawing.Size(655, 622)
        Me.Controls.Add(Me.Check_Ignore_Hotfix)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ADD_LP)
        Me.Controls.Add(Me.Check_for_IE11)
        Me.Controls.Add(Me.Check_for_DirectAccess20)
        Me.Controls.Add(Me.DirectAccess20_TEXT)
        Me.Controls.Add(Me.Check_for_CameraCodec)
        Me.Controls.Add(Me.CameraCodec_TEXT)
        Me.Controls.Add(Me.IE11_TEXT)
        Me.Controls.Add(Me.ServerAddition_TEXT)
        Me.Controls.Add(Me.ServerBPA_TEXT)
        Me.Controls.Add(Me.MediaServer_TEXT)
        Me.Controls.Add(Me.ADFS_TEXT)
        Me.Controls.Add(Me.ClientBPA_TEXT)
        Me.Controls.Add(Me.WindowsActivation_TEXT)
        Me.Controls.Add(Me.BrowserChoice_TEXT)
        Me.Controls.Add(Me.NTBackup_TEXT)
        Me.Controls.Add(Me.EssConnector_TEXT)
        Me.Controls.Add(Me.LockDownManager_TEXT)
        Me.Controls.Add(Me.WinHelp_TEXT)
        Me.Controls.Add(Me.WinMan_TEXT)
        Me.Controls.Add(Me.SystemReadiness_TEXT)
        Me.Controls.Add(Me.Check_for_WindowsActivation)
        Me.Controls.Add(Me.Check_for_ClientBPA)
        Me.Controls.Add(Me.Check_for_ServerBPA)
        Me.Controls.Add(Me.Check_for_MediaServer)
        Me.Controls.Add(Me.Check_for_ADFS)
        Me.Controls.Add(Me.Check_for_WinMan)
        Me.Controls.Add(Me.Check_for_BrowserChoice)
        Me.Controls.Add(Me.Check_for_NTBackup)
        Me.Controls.Add(Me.Check_for_EssConnector)
        Me.Controls.Add(Me.Check_for_SystemReadiness)
        Me.Controls.Add(Me.Check_for_LockDownManager)
        Me.Controls.Add(Me.Check_for_WinHelp)
        Me.Controls.Add(Me.Other_Addition_TEXT)
        Me.Controls.Add(Me.Check_for_Other_Addition)
        Me.Controls.Add(Me.WUA_TEXT)
        Me.Controls.Add(Me.Check_for_WUA)
        Me.Controls.Add(Me.spsuperseded_NOT_RUN)
        Me.Controls.Add(Me.VPC_TEXT)
        Me.Controls.Add(Me.Check_for_VPC)
        Me.Controls.Add(Me.WIF_TEXT)
        Me.Controls.Add(Me.Check_for_WIF)
        Me.Controls.Add(Me.ADLDS_TEXT)
        Me.Controls.Add(Me.RSAT_TEXT)
        Me.Controls.Add(Me.IE10_TEXT)
        Me.Controls.Add(Me.Num_of_Bad_Found)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Do_not_ignore_any)
        Me.Controls.Add(Me.Check_for_ServerAddition)
        Me.Controls.Add(Me.Check_for_IE10)
        Me.Controls.Add(Me.Check_for_RSAT)
        Me.Controls.Add(Me.Check_for_ADLDS)
        Me.Controls.Add(Me.UpdateListVersion)
        Me.Controls.Add(Me.MissingPackages)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.DataLinesRef)
        Me.Controls.Add(Me.DataLines)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.FoundationRef)
        Me.Controls.Add(Me.FoundationIn)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Outputfilename)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.Filiale)
        Me.Controls.Add(Me.Testlauf)
        Me.Controls.Add(Me.Action_Text)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Update_Link)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(100, 100)
        Me.Name = "Get_Check_Options1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Check Options"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents CANCEL_Button As System.Windows.Forms.Button
    Friend WithEvents Update_Link As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Action_Text As System.Windows.Forms.Label
    Friend WithEvents Testlauf As System.Windows.Forms.Label
    Friend WithEvents Filiale As System.Windows.Forms.Label
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Outputfilename As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FoundationIn As System.Windows.Forms.Label
    Friend WithEvents FoundationRef As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DataLines As System.Windows.Forms.Label
    Friend WithEvents DataLinesRef As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MissingPackages As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents UpdateListVersion As System.Windows.Forms.Label
    Friend WithEvents Check_for_ADLDS As System.Windows.Forms.CheckBox
    Friend WithEvents Check_for_RSAT As System.Windows.Forms.CheckBox
    Friend WithEvents Check_for_IE10 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_for_ServerAddition As System.Windows.Forms.CheckBox
    Friend WithEvents Do_not_ignore_any As System.Windows.Forms.CheckBox
    Friend WithEvents Num_of_Bad_Found As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents IE10_TEXT As System.Windows.Forms.Label
    Friend WithEvents RSAT_TEXT As System.Windows.Forms.Label
    Friend WithEvents ADLDS_TEXT As System.Windows.Forms.Label
    Friend WithEvents WIF_TEXT As System.Windows.Forms.Label
    Friend WithEvents Check_for_WIF As System.Windows.Forms.CheckBox
    Friend WithEvents VPC_TEXT As System.Windows.Forms.Label
    Friend WithEvents Check_for_VPC As System.Windows.Forms.CheckBox
    Friend WithEvents spsuperseded_NOT_RUN As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents WUA_TEXT As System.Windows.Forms.Label
    Friend WithEvents Check_for_WUA As System.Windows.Forms.CheckBox
    Friend WithEvents Other_Addition_TEXT As System.Windows.Forms.Label
    Friend WithEvents Check_for_Other_Addition As System.Windows.Forms.CheckBox
    Friend WithEvents Check_for_WinHelp As System.Windows.Forms.CheckBox
    Friend WithEvents Check_for_LockDownManager As System.Windows.Forms.CheckBox
    Friend WithEvents Check_for_SystemReadiness As System.Windows.Forms.CheckBox
    Friend WithEvents Check_for_EssConnector As System.Windows.Forms.CheckBox
    Friend WithEvents Check_for_NTBackup As System.Windows.Forms.CheckBox
    Friend WithEvents Check_for_BrowserChoice As System.Windows.Forms.CheckBox
    Friend WithEvents Check_for_WinMan As System.Windows.Forms.CheckBox
    Friend WithEvents Check_for_ADFS As System.Windows.Forms.CheckBox
    Friend WithEvents Check_for_MediaServer As System.Windows.Forms.CheckBox
    Friend WithEvents Check_for_ServerBPA As System.Windows.Forms.CheckBox
    Friend WithEvents Check_for_ClientBPA As System.Windows.Forms.CheckBox
    Friend WithEvents Check_for_WindowsActivation As System.Windows.Forms.CheckBox
    Friend WithEvents SystemReadiness_TEXT As System.Windows.Forms.Label
    Friend WithEvents WinMan_TEXT As System.Windows.Forms.Label
    Friend WithEvents WinHelp_TEXT As System.Windows.Forms.Label
    Friend WithEvents LockDownManager_TEXT As System.Windows.Forms.Label
    Friend WithEvents EssConnector_TEXT As System.Windows.Forms.Label
    Friend WithEvents NTBackup_TEXT As System.Windows.Forms.Label
    Friend WithEvents BrowserChoice_TEXT As System.Windows.Forms.Label
    Friend WithEvents WindowsActivation_TEXT As System.Windows.Forms.Label
    Friend WithEvents ClientBPA_TEXT As System.Windows.Forms.Label
    Friend WithEvents ADFS_TEXT As System.Windows.Forms.Label
    Friend WithEvents MediaServer_TEXT As System.Windows.Forms.Label
    Friend WithEvents ServerBPA_TEXT As System.Windows.Forms.Label
    Friend WithEvents ServerAddition_TEXT As System.Windows.Forms.Label
    Friend WithEvents IE11_TEXT As System.Windows.Forms.Label
    Friend WithEvents CameraCodec_TEXT As System.Windows.Forms.Label
    Friend WithEvents Check_for_CameraCodec As System.Windows.Forms.CheckBox
    Friend WithEvents Check_for_DirectAccess20 As System.Windows.Forms.CheckBox
    Friend WithEvents DirectAccess20_TEXT As System.Windows.Forms.Label
    Friend WithEvents Check_for_IE11 As System.Windows.Forms.CheckBox
    Friend WithEvents ADD_LP As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Check_Ignore_Hotfix As System.Windows.Forms.CheckBox
End Class
