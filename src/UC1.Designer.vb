Partial Class UC1
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UC1))
        Me.vsIndexTab1 = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.frmGoAndProgress1 = New System.Windows.Forms.GroupBox()
        Me.cmdDelete1 = New C1.Win.C1Input.C1Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblFolderName1 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.frmHandlingDuplicates1 = New System.Windows.Forms.GroupBox()
        Me.txtMoveTo1 = New C1.Win.C1Input.C1TextBox()
        Me.cmdMoveTo1 = New C1.Win.C1Input.C1Button()
        Me.optMove1 = New System.Windows.Forms.RadioButton()
        Me.optDelete1 = New System.Windows.Forms.RadioButton()
        Me.frmDataToCompare1 = New System.Windows.Forms.GroupBox()
        Me.chkSentTime = New System.Windows.Forms.CheckBox()
        Me.chkReceivedTime = New System.Windows.Forms.CheckBox()
        Me.chkImportance = New System.Windows.Forms.CheckBox()
        Me.chkSenderName = New System.Windows.Forms.CheckBox()
        Me.chkRecipientsName = New System.Windows.Forms.CheckBox()
        Me.chkAttachmentsCount = New System.Windows.Forms.CheckBox()
        Me.chkBody = New System.Windows.Forms.CheckBox()
        Me.chkSubject = New System.Windows.Forms.CheckBox()
        Me.frmWhereToScan1 = New System.Windows.Forms.GroupBox()
        Me.lstFolderName1 = New C1.Win.C1List.C1List()
        Me.cmdChooseMulti1 = New C1.Win.C1Input.C1Button()
        Me.cmdChooseFolder1 = New C1.Win.C1Input.C1Button()
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.frmGoAndProgress2 = New System.Windows.Forms.GroupBox()
        Me.cmdDelete2 = New C1.Win.C1Input.C1Button()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.lblFolderName2 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.frmHandlingDuplicates2 = New System.Windows.Forms.GroupBox()
        Me.txtMoveTo2 = New C1.Win.C1Input.C1TextBox()
        Me.cmdMoveTo2 = New C1.Win.C1Input.C1Button()
        Me.optMove2 = New System.Windows.Forms.RadioButton()
        Me.optDelete2 = New System.Windows.Forms.RadioButton()
        Me.frmDataToCompare2 = New System.Windows.Forms.GroupBox()
        Me.chkBusinessFax = New System.Windows.Forms.CheckBox()
        Me.chkBusinessTelephone = New System.Windows.Forms.CheckBox()
        Me.chkFileAs = New System.Windows.Forms.CheckBox()
        Me.chkMobilePhone = New System.Windows.Forms.CheckBox()
        Me.chkNotesArea = New System.Windows.Forms.CheckBox()
        Me.chkEmailAddress = New System.Windows.Forms.CheckBox()
        Me.chkHomePhone = New System.Windows.Forms.CheckBox()
        Me.chkHomeAddress = New System.Windows.Forms.CheckBox()
        Me.chkBusinessAddress = New System.Windows.Forms.CheckBox()
        Me.chkCompanyName = New System.Windows.Forms.CheckBox()
        Me.chkLastName = New System.Windows.Forms.CheckBox()
        Me.chkFirstName = New System.Windows.Forms.CheckBox()
        Me.frmWhereToScan2 = New System.Windows.Forms.GroupBox()
        Me.lstFolderName2 = New C1.Win.C1List.C1List()
        Me.cmdChooseMulti2 = New C1.Win.C1Input.C1Button()
        Me.cmdChooseFolder2 = New C1.Win.C1Input.C1Button()
        Me.C1DockingTabPage3 = New C1.Win.C1Command.C1DockingTabPage()
        Me.frmGoAndProgress3 = New System.Windows.Forms.GroupBox()
        Me.cmdDelete3 = New C1.Win.C1Input.C1Button()
        Me.ProgressBar3 = New System.Windows.Forms.ProgressBar()
        Me.lblFolderName3 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.frmHandlingDuplicates3 = New System.Windows.Forms.GroupBox()
        Me.txtMoveTo3 = New C1.Win.C1Input.C1TextBox()
        Me.cmdMoveTo3 = New C1.Win.C1Input.C1Button()
        Me.optMove3 = New System.Windows.Forms.RadioButton()
        Me.optDelete3 = New System.Windows.Forms.RadioButton()
        Me.frmDataToCompare3 = New System.Windows.Forms.GroupBox()
        Me.chkRequiredAttendees = New System.Windows.Forms.CheckBox()
        Me.chkRecurrenceState = New System.Windows.Forms.CheckBox()
        Me.chkCategories = New System.Windows.Forms.CheckBox()
        Me.chkAppointmentBody = New System.Windows.Forms.CheckBox()
        Me.chkEnd = New System.Windows.Forms.CheckBox()
        Me.chkStart = New System.Windows.Forms.CheckBox()
        Me.chkLocation = New System.Windows.Forms.CheckBox()
        Me.chkAppointmentSubject = New System.Windows.Forms.CheckBox()
        Me.frmWhereToScan3 = New System.Windows.Forms.GroupBox()
        Me.lstFolderName3 = New C1.Win.C1List.C1List()
        Me.cmdChooseMulti3 = New C1.Win.C1Input.C1Button()
        Me.cmdChooseFolder3 = New C1.Win.C1Input.C1Button()
        Me.C1DockingTabPage4 = New C1.Win.C1Command.C1DockingTabPage()
        Me.frmGoAndProgress4 = New System.Windows.Forms.GroupBox()
        Me.cmdDelete4 = New C1.Win.C1Input.C1Button()
        Me.ProgressBar4 = New System.Windows.Forms.ProgressBar()
        Me.lblFolderName4 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.frmHandlingDuplicates4 = New System.Windows.Forms.GroupBox()
        Me.txtMoveTo4 = New C1.Win.C1Input.C1TextBox()
        Me.cmdMoveTo4 = New C1.Win.C1Input.C1Button()
        Me.optMove4 = New System.Windows.Forms.RadioButton()
        Me.optDelete4 = New System.Windows.Forms.RadioButton()
        Me.frmDataToCompare4 = New System.Windows.Forms.GroupBox()
        Me.chkTaskBody = New System.Windows.Forms.CheckBox()
        Me.chkTaskOwner = New System.Windows.Forms.CheckBox()
        Me.chkTaskPercentComplete = New System.Windows.Forms.CheckBox()
        Me.chkTaskImportance = New System.Windows.Forms.CheckBox()
        Me.chkTaskStatus = New System.Windows.Forms.CheckBox()
        Me.chkTaskStartDate = New System.Windows.Forms.CheckBox()
        Me.chkTaskDueDate = New System.Windows.Forms.CheckBox()
        Me.chkTaskSubject = New System.Windows.Forms.CheckBox()
        Me.frmWhereToScan4 = New System.Windows.Forms.GroupBox()
        Me.lstFolderName4 = New C1.Win.C1List.C1List()
        Me.cmdChooseMulti4 = New C1.Win.C1Input.C1Button()
        Me.cmdChooseFolder4 = New C1.Win.C1Input.C1Button()
        Me.C1DockingTabPage5 = New C1.Win.C1Command.C1DockingTabPage()
        Me.frmGoAndProgress5 = New System.Windows.Forms.GroupBox()
        Me.cmdDelete5 = New C1.Win.C1Input.C1Button()
        Me.ProgressBar5 = New System.Windows.Forms.ProgressBar()
        Me.lblFolderName5 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.frmHandlingDuplicates5 = New System.Windows.Forms.GroupBox()
        Me.txtMoveTo5 = New C1.Win.C1Input.C1TextBox()
        Me.cmdMoveTo5 = New C1.Win.C1Input.C1Button()
        Me.optMove5 = New System.Windows.Forms.RadioButton()
        Me.optDelete5 = New System.Windows.Forms.RadioButton()
        Me.frmDataToCompare5 = New System.Windows.Forms.GroupBox()
        Me.chkNoteColor = New System.Windows.Forms.CheckBox()
        Me.chkNoteBody = New System.Windows.Forms.CheckBox()
        Me.chkNoteSubject = New System.Windows.Forms.CheckBox()
        Me.frmWhereToScan5 = New System.Windows.Forms.GroupBox()
        Me.lstFolderName5 = New C1.Win.C1List.C1List()
        Me.cmdChooseMulti5 = New C1.Win.C1Input.C1Button()
        Me.cmdChooseFolder5 = New C1.Win.C1Input.C1Button()
        Me.C1DockingTabPage6 = New C1.Win.C1Command.C1DockingTabPage()
        Me.frmGoAndProgress6 = New System.Windows.Forms.GroupBox()
        Me.cmdDelete6 = New C1.Win.C1Input.C1Button()
        Me.ProgressBar6 = New System.Windows.Forms.ProgressBar()
        Me.lblFolderName6 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.frmHandlingDuplicates6 = New System.Windows.Forms.GroupBox()
        Me.txtMoveTo6 = New C1.Win.C1Input.C1TextBox()
        Me.cmdMoveTo6 = New C1.Win.C1Input.C1Button()
        Me.optMove6 = New System.Windows.Forms.RadioButton()
        Me.optDelete6 = New System.Windows.Forms.RadioButton()
        Me.frmDataToCompare6 = New System.Windows.Forms.GroupBox()
        Me.chkJournalContactNames = New System.Windows.Forms.CheckBox()
        Me.chkJournalEnd = New System.Windows.Forms.CheckBox()
        Me.chkJournalStart = New System.Windows.Forms.CheckBox()
        Me.chkJournalCategories = New System.Windows.Forms.CheckBox()
        Me.chkJournalAttachmentsCount = New System.Windows.Forms.CheckBox()
        Me.chkJournalBody = New System.Windows.Forms.CheckBox()
        Me.chkJournalSubject = New System.Windows.Forms.CheckBox()
        Me.frmWhereToScan6 = New System.Windows.Forms.GroupBox()
        Me.lstFolderName6 = New C1.Win.C1List.C1List()
        Me.cmdChooseMulti6 = New C1.Win.C1Input.C1Button()
        Me.cmdChooseFolder6 = New C1.Win.C1Input.C1Button()
        Me.C1DockingTabPage7 = New C1.Win.C1Command.C1DockingTabPage()
        Me.frmGoAndProgress7 = New System.Windows.Forms.GroupBox()
        Me.cmdDelete7 = New C1.Win.C1Input.C1Button()
        Me.ProgressBar7 = New System.Windows.Forms.ProgressBar()
        Me.lblFolderName7 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.frmHandlingDuplicates7 = New System.Windows.Forms.GroupBox()
        Me.txtMoveTo7 = New C1.Win.C1Input.C1TextBox()
        Me.cmdMoveTo7 = New C1.Win.C1Input.C1Button()
        Me.optMove7 = New System.Windows.Forms.RadioButton()
        Me.optDelete7 = New System.Windows.Forms.RadioButton()
        Me.frmDataToCompare7 = New System.Windows.Forms.GroupBox()
        Me.chkPostSentTime = New System.Windows.Forms.CheckBox()
        Me.chkPostReceivedTime = New System.Windows.Forms.CheckBox()
        Me.chkPostImportance = New System.Windows.Forms.CheckBox()
        Me.chkPostSenderName = New System.Windows.Forms.CheckBox()
        Me.chkPostAttachmentsCount = New System.Windows.Forms.CheckBox()
        Me.chkPostBody = New System.Windows.Forms.CheckBox()
        Me.chkPostSubject = New System.Windows.Forms.CheckBox()
        Me.frmWhereToScan7 = New System.Windows.Forms.GroupBox()
        Me.lstFolderName7 = New C1.Win.C1List.C1List()
        Me.cmdChooseMulti7 = New C1.Win.C1Input.C1Button()
        Me.cmdChooseFolder7 = New C1.Win.C1Input.C1Button()
        Me.C1DockingTabPage8 = New C1.Win.C1Command.C1DockingTabPage()
        Me.frmAcrossDuplicates = New System.Windows.Forms.GroupBox()
        Me.lstAcrossFolderName = New C1.Win.C1List.C1List()
        Me.cmdAcrossMultiFolders = New C1.Win.C1Input.C1Button()
        Me.cmdAcrossDuplicateFolders = New C1.Win.C1Input.C1Button()
        Me.frmGoAndProgress8 = New System.Windows.Forms.GroupBox()
        Me.lblCompareAgainstFolderName = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.cmdDelete8 = New C1.Win.C1Input.C1Button()
        Me.ProgressBar8 = New System.Windows.Forms.ProgressBar()
        Me.lblFolderName8 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.frmHandlingDuplicates8 = New System.Windows.Forms.GroupBox()
        Me.txtMoveTo8 = New C1.Win.C1Input.C1TextBox()
        Me.cmdMoveTo8 = New C1.Win.C1Input.C1Button()
        Me.optMove8 = New System.Windows.Forms.RadioButton()
        Me.optDelete8 = New System.Windows.Forms.RadioButton()
        Me.frmDataToCompare8 = New System.Windows.Forms.GroupBox()
        Me.chkAcrossSentTime = New System.Windows.Forms.CheckBox()
        Me.chkAcrossReceivedTime = New System.Windows.Forms.CheckBox()
        Me.chkAcrossImportance = New System.Windows.Forms.CheckBox()
        Me.chkAcrossSenderName = New System.Windows.Forms.CheckBox()
        Me.chkAcrossRecipientsName = New System.Windows.Forms.CheckBox()
        Me.chkAcrossAttachmentsCount = New System.Windows.Forms.CheckBox()
        Me.chkAcrossBody = New System.Windows.Forms.CheckBox()
        Me.chkAcrossSubject = New System.Windows.Forms.CheckBox()
        Me.frmWhereToScan8 = New System.Windows.Forms.GroupBox()
        Me.lstFolderName8 = New C1.Win.C1List.C1List()
        Me.cmdChooseMulti8 = New C1.Win.C1Input.C1Button()
        Me.cmdChooseFolder8 = New C1.Win.C1Input.C1Button()
        Me.C1DockingTabPage9 = New C1.Win.C1Command.C1DockingTabPage()
        Me.frmAdvancedSettingsEx = New System.Windows.Forms.GroupBox()
        Me.lblCompareWithinSeconds2 = New System.Windows.Forms.Label()
        Me.lblCompareWithinSeconds1 = New System.Windows.Forms.Label()
        Me.lblMaxDuplicates = New System.Windows.Forms.Label()
        Me.txtCompareWithinSeconds = New C1.Win.C1Input.C1TextBox()
        Me.txtMaxDuplicatesEx = New C1.Win.C1Input.C1TextBox()
        CType(Me.vsIndexTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.vsIndexTab1.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        Me.frmGoAndProgress1.SuspendLayout()
        Me.frmHandlingDuplicates1.SuspendLayout()
        CType(Me.txtMoveTo1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmDataToCompare1.SuspendLayout()
        Me.frmWhereToScan1.SuspendLayout()
        CType(Me.lstFolderName1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage2.SuspendLayout()
        Me.frmGoAndProgress2.SuspendLayout()
        Me.frmHandlingDuplicates2.SuspendLayout()
        CType(Me.txtMoveTo2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmDataToCompare2.SuspendLayout()
        Me.frmWhereToScan2.SuspendLayout()
        CType(Me.lstFolderName2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage3.SuspendLayout()
        Me.frmGoAndProgress3.SuspendLayout()
        Me.frmHandlingDuplicates3.SuspendLayout()
        CType(Me.txtMoveTo3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmDataToCompare3.SuspendLayout()
        Me.frmWhereToScan3.SuspendLayout()
        CType(Me.lstFolderName3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage4.SuspendLayout()
        Me.frmGoAndProgress4.SuspendLayout()
        Me.frmHandlingDuplicates4.SuspendLayout()
        CType(Me.txtMoveTo4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmDataToCompare4.SuspendLayout()
        Me.frmWhereToScan4.SuspendLayout()
        CType(Me.lstFolderName4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage5.SuspendLayout()
        Me.frmGoAndProgress5.SuspendLayout()
        Me.frmHandlingDuplicates5.SuspendLayout()
        CType(Me.txtMoveTo5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmDataToCompare5.SuspendLayout()
        Me.frmWhereToScan5.SuspendLayout()
        CType(Me.lstFolderName5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage6.SuspendLayout()
        Me.frmGoAndProgress6.SuspendLayout()
        Me.frmHandlingDuplicates6.SuspendLayout()
        CType(Me.txtMoveTo6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmDataToCompare6.SuspendLayout()
        Me.frmWhereToScan6.SuspendLayout()
        CType(Me.lstFolderName6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage7.SuspendLayout()
        Me.frmGoAndProgress7.SuspendLayout()
        Me.frmHandlingDuplicates7.SuspendLayout()
        CType(Me.txtMoveTo7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmDataToCompare7.SuspendLayout()
        Me.frmWhereToScan7.SuspendLayout()
        CType(Me.lstFolderName7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage8.SuspendLayout()
        Me.frmAcrossDuplicates.SuspendLayout()
        CType(Me.lstAcrossFolderName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmGoAndProgress8.SuspendLayout()
        Me.frmHandlingDuplicates8.SuspendLayout()
        CType(Me.txtMoveTo8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmDataToCompare8.SuspendLayout()
        Me.frmWhereToScan8.SuspendLayout()
        CType(Me.lstFolderName8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage9.SuspendLayout()
        Me.frmAdvancedSettingsEx.SuspendLayout()
        CType(Me.txtCompareWithinSeconds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxDuplicatesEx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'vsIndexTab1
        '
        Me.vsIndexTab1.Controls.Add(Me.C1DockingTabPage1)
        Me.vsIndexTab1.Controls.Add(Me.C1DockingTabPage2)
        Me.vsIndexTab1.Controls.Add(Me.C1DockingTabPage3)
        Me.vsIndexTab1.Controls.Add(Me.C1DockingTabPage4)
        Me.vsIndexTab1.Controls.Add(Me.C1DockingTabPage5)
        Me.vsIndexTab1.Controls.Add(Me.C1DockingTabPage6)
        Me.vsIndexTab1.Controls.Add(Me.C1DockingTabPage7)
        Me.vsIndexTab1.Controls.Add(Me.C1DockingTabPage8)
        Me.vsIndexTab1.Controls.Add(Me.C1DockingTabPage9)
        Me.vsIndexTab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vsIndexTab1.Location = New System.Drawing.Point(0, 0)
        Me.vsIndexTab1.MultiLine = True
        Me.vsIndexTab1.Name = "vsIndexTab1"
        Me.vsIndexTab1.SelectedIndex = 8
        Me.vsIndexTab1.Size = New System.Drawing.Size(480, 400)
        Me.vsIndexTab1.TabIndex = 0
        Me.vsIndexTab1.TabsSpacing = 5
        Me.vsIndexTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2010
        Me.vsIndexTab1.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.vsIndexTab1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1DockingTabPage1
        '
        Me.C1DockingTabPage1.Controls.Add(Me.frmGoAndProgress1)
        Me.C1DockingTabPage1.Controls.Add(Me.frmHandlingDuplicates1)
        Me.C1DockingTabPage1.Controls.Add(Me.frmDataToCompare1)
        Me.C1DockingTabPage1.Controls.Add(Me.frmWhereToScan1)
        Me.C1DockingTabPage1.Location = New System.Drawing.Point(1, 45)
        Me.C1DockingTabPage1.Name = "C1DockingTabPage1"
        Me.C1DockingTabPage1.Size = New System.Drawing.Size(478, 354)
        Me.C1DockingTabPage1.TabIndex = 0
        Me.C1DockingTabPage1.Text = "&Emails"
        '
        'frmGoAndProgress1
        '
        Me.frmGoAndProgress1.Controls.Add(Me.cmdDelete1)
        Me.frmGoAndProgress1.Controls.Add(Me.ProgressBar1)
        Me.frmGoAndProgress1.Controls.Add(Me.lblFolderName1)
        Me.frmGoAndProgress1.Location = New System.Drawing.Point(8, 233)
        Me.frmGoAndProgress1.Name = "frmGoAndProgress1"
        Me.frmGoAndProgress1.Size = New System.Drawing.Size(450, 78)
        Me.frmGoAndProgress1.TabIndex = 3
        Me.frmGoAndProgress1.TabStop = False
        Me.frmGoAndProgress1.Text = "Remove Duplicates"
        '
        'cmdDelete1
        '
        Me.cmdDelete1.Image = Global.DupElimProp.My.Resources.Resources.DuplicateEmail
        Me.cmdDelete1.Location = New System.Drawing.Point(314, 20)
        Me.cmdDelete1.Name = "cmdDelete1"
        Me.cmdDelete1.Size = New System.Drawing.Size(129, 24)
        Me.cmdDelete1.TabIndex = 2
        Me.cmdDelete1.Tag = "0"
        Me.cmdDelete1.Text = "Remove Now..."
        Me.cmdDelete1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDelete1.UseVisualStyleBackColor = True
        Me.cmdDelete1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(10, 54)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(434, 16)
        Me.ProgressBar1.TabIndex = 1
        '
        'lblFolderName1
        '
        Me.lblFolderName1.Location = New System.Drawing.Point(8, 30)
        Me.lblFolderName1.Name = "lblFolderName1"
        Me.lblFolderName1.Size = New System.Drawing.Size(262, 20)
        Me.lblFolderName1.TabIndex = 0
        Me.lblFolderName1.Text = "Progress"
        Me.lblFolderName1.UseMnemonic = True
        '
        'frmHandlingDuplicates1
        '
        Me.frmHandlingDuplicates1.Controls.Add(Me.txtMoveTo1)
        Me.frmHandlingDuplicates1.Controls.Add(Me.cmdMoveTo1)
        Me.frmHandlingDuplicates1.Controls.Add(Me.optMove1)
        Me.frmHandlingDuplicates1.Controls.Add(Me.optDelete1)
        Me.frmHandlingDuplicates1.Location = New System.Drawing.Point(8, 168)
        Me.frmHandlingDuplicates1.Name = "frmHandlingDuplicates1"
        Me.frmHandlingDuplicates1.Size = New System.Drawing.Size(450, 65)
        Me.frmHandlingDuplicates1.TabIndex = 2
        Me.frmHandlingDuplicates1.TabStop = False
        Me.frmHandlingDuplicates1.Text = "Handling Duplicates"
        '
        'txtMoveTo1
        '
        Me.txtMoveTo1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtMoveTo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMoveTo1.Location = New System.Drawing.Point(158, 38)
        Me.txtMoveTo1.Name = "txtMoveTo1"
        Me.txtMoveTo1.Size = New System.Drawing.Size(168, 18)
        Me.txtMoveTo1.TabIndex = 3
        Me.txtMoveTo1.Tag = Nothing
        Me.txtMoveTo1.TextDetached = True
        Me.txtMoveTo1.VisualStyle = C1.Win.C1Input.VisualStyle.Office2010
        Me.txtMoveTo1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'cmdMoveTo1
        '
        Me.cmdMoveTo1.Location = New System.Drawing.Point(334, 36)
        Me.cmdMoveTo1.Name = "cmdMoveTo1"
        Me.cmdMoveTo1.Size = New System.Drawing.Size(110, 22)
        Me.cmdMoveTo1.TabIndex = 2
        Me.cmdMoveTo1.Text = "Choose Folder..."
        Me.cmdMoveTo1.UseVisualStyleBackColor = True
        Me.cmdMoveTo1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'optMove1
        '
        Me.optMove1.AutoSize = True
        Me.optMove1.Location = New System.Drawing.Point(22, 38)
        Me.optMove1.Name = "optMove1"
        Me.optMove1.Size = New System.Drawing.Size(136, 17)
        Me.optMove1.TabIndex = 1
        Me.optMove1.TabStop = True
        Me.optMove1.Text = "Move the duplicates to:"
        Me.optMove1.UseVisualStyleBackColor = True
        '
        'optDelete1
        '
        Me.optDelete1.AutoSize = True
        Me.optDelete1.Location = New System.Drawing.Point(22, 18)
        Me.optDelete1.Name = "optDelete1"
        Me.optDelete1.Size = New System.Drawing.Size(125, 17)
        Me.optDelete1.TabIndex = 0
        Me.optDelete1.TabStop = True
        Me.optDelete1.Text = "Delete the duplicates"
        Me.optDelete1.UseVisualStyleBackColor = True
        '
        'frmDataToCompare1
        '
        Me.frmDataToCompare1.Controls.Add(Me.chkSentTime)
        Me.frmDataToCompare1.Controls.Add(Me.chkReceivedTime)
        Me.frmDataToCompare1.Controls.Add(Me.chkImportance)
        Me.frmDataToCompare1.Controls.Add(Me.chkSenderName)
        Me.frmDataToCompare1.Controls.Add(Me.chkRecipientsName)
        Me.frmDataToCompare1.Controls.Add(Me.chkAttachmentsCount)
        Me.frmDataToCompare1.Controls.Add(Me.chkBody)
        Me.frmDataToCompare1.Controls.Add(Me.chkSubject)
        Me.frmDataToCompare1.Location = New System.Drawing.Point(9, 88)
        Me.frmDataToCompare1.Name = "frmDataToCompare1"
        Me.frmDataToCompare1.Size = New System.Drawing.Size(450, 80)
        Me.frmDataToCompare1.TabIndex = 1
        Me.frmDataToCompare1.TabStop = False
        Me.frmDataToCompare1.Text = "Data To Compare"
        '
        'chkSentTime
        '
        Me.chkSentTime.AutoSize = True
        Me.chkSentTime.Location = New System.Drawing.Point(306, 38)
        Me.chkSentTime.Name = "chkSentTime"
        Me.chkSentTime.Size = New System.Drawing.Size(74, 17)
        Me.chkSentTime.TabIndex = 7
        Me.chkSentTime.Text = "Sent Time"
        Me.chkSentTime.UseVisualStyleBackColor = True
        '
        'chkReceivedTime
        '
        Me.chkReceivedTime.AutoSize = True
        Me.chkReceivedTime.Location = New System.Drawing.Point(306, 18)
        Me.chkReceivedTime.Name = "chkReceivedTime"
        Me.chkReceivedTime.Size = New System.Drawing.Size(98, 17)
        Me.chkReceivedTime.TabIndex = 6
        Me.chkReceivedTime.Text = "Received Time"
        Me.chkReceivedTime.UseVisualStyleBackColor = True
        '
        'chkImportance
        '
        Me.chkImportance.AutoSize = True
        Me.chkImportance.Location = New System.Drawing.Point(170, 58)
        Me.chkImportance.Name = "chkImportance"
        Me.chkImportance.Size = New System.Drawing.Size(79, 17)
        Me.chkImportance.TabIndex = 5
        Me.chkImportance.Text = "Importance"
        Me.chkImportance.UseVisualStyleBackColor = True
        '
        'chkSenderName
        '
        Me.chkSenderName.AutoSize = True
        Me.chkSenderName.Location = New System.Drawing.Point(170, 38)
        Me.chkSenderName.Name = "chkSenderName"
        Me.chkSenderName.Size = New System.Drawing.Size(91, 17)
        Me.chkSenderName.TabIndex = 4
        Me.chkSenderName.Text = "Sender Name"
        Me.chkSenderName.UseVisualStyleBackColor = True
        '
        'chkRecipientsName
        '
        Me.chkRecipientsName.AutoSize = True
        Me.chkRecipientsName.Location = New System.Drawing.Point(170, 18)
        Me.chkRecipientsName.Name = "chkRecipientsName"
        Me.chkRecipientsName.Size = New System.Drawing.Size(107, 17)
        Me.chkRecipientsName.TabIndex = 3
        Me.chkRecipientsName.Text = "Recipients Name"
        Me.chkRecipientsName.UseVisualStyleBackColor = True
        '
        'chkAttachmentsCount
        '
        Me.chkAttachmentsCount.AutoSize = True
        Me.chkAttachmentsCount.Location = New System.Drawing.Point(12, 58)
        Me.chkAttachmentsCount.Name = "chkAttachmentsCount"
        Me.chkAttachmentsCount.Size = New System.Drawing.Size(116, 17)
        Me.chkAttachmentsCount.TabIndex = 2
        Me.chkAttachmentsCount.Text = "Attachments Count"
        Me.chkAttachmentsCount.UseVisualStyleBackColor = True
        '
        'chkBody
        '
        Me.chkBody.AutoSize = True
        Me.chkBody.Location = New System.Drawing.Point(12, 38)
        Me.chkBody.Name = "chkBody"
        Me.chkBody.Size = New System.Drawing.Size(50, 17)
        Me.chkBody.TabIndex = 1
        Me.chkBody.Text = "Body"
        Me.chkBody.UseVisualStyleBackColor = True
        '
        'chkSubject
        '
        Me.chkSubject.AutoSize = True
        Me.chkSubject.Location = New System.Drawing.Point(12, 18)
        Me.chkSubject.Name = "chkSubject"
        Me.chkSubject.Size = New System.Drawing.Size(62, 17)
        Me.chkSubject.TabIndex = 0
        Me.chkSubject.Text = "Subject"
        Me.chkSubject.UseVisualStyleBackColor = True
        '
        'frmWhereToScan1
        '
        Me.frmWhereToScan1.Controls.Add(Me.lstFolderName1)
        Me.frmWhereToScan1.Controls.Add(Me.cmdChooseMulti1)
        Me.frmWhereToScan1.Controls.Add(Me.cmdChooseFolder1)
        Me.frmWhereToScan1.Location = New System.Drawing.Point(8, 8)
        Me.frmWhereToScan1.Name = "frmWhereToScan1"
        Me.frmWhereToScan1.Size = New System.Drawing.Size(450, 79)
        Me.frmWhereToScan1.TabIndex = 0
        Me.frmWhereToScan1.TabStop = False
        Me.frmWhereToScan1.Text = "Where To Scan"
        '
        'lstFolderName1
        '
        Me.lstFolderName1.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.lstFolderName1.Caption = ""
        Me.lstFolderName1.ColumnHeaders = False
        Me.lstFolderName1.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.lstFolderName1.DeadAreaBackColor = System.Drawing.SystemColors.ControlDark
        Me.lstFolderName1.ExtendRightColumn = True
        Me.lstFolderName1.Images.Add(CType(resources.GetObject("lstFolderName1.Images"), System.Drawing.Image))
        Me.lstFolderName1.Location = New System.Drawing.Point(8, 16)
        Me.lstFolderName1.MatchEntryTimeout = CType(2000, Long)
        Me.lstFolderName1.Name = "lstFolderName1"
        '
        '
        '
        Me.lstFolderName1.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.lstFolderName1.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.lstFolderName1.PreviewInfo.ZoomFactor = 75.0R
        Me.lstFolderName1.PrintInfo.PageSettings = CType(resources.GetObject("lstFolderName1.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.lstFolderName1.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.lstFolderName1.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.lstFolderName1.ShowHeaderCheckBox = False
        Me.lstFolderName1.Size = New System.Drawing.Size(298, 56)
        Me.lstFolderName1.TabIndex = 8
        Me.lstFolderName1.Text = "C1List1"
        '
        '
        '
        Me.lstFolderName1.PropBag = resources.GetString("lstFolderName1.PropBag")
        '
        'cmdChooseMulti1
        '
        Me.cmdChooseMulti1.Location = New System.Drawing.Point(314, 44)
        Me.cmdChooseMulti1.Name = "cmdChooseMulti1"
        Me.cmdChooseMulti1.Size = New System.Drawing.Size(129, 22)
        Me.cmdChooseMulti1.TabIndex = 7
        Me.cmdChooseMulti1.Text = "Choose Multi Folder..."
        Me.cmdChooseMulti1.UseVisualStyleBackColor = True
        Me.cmdChooseMulti1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'cmdChooseFolder1
        '
        Me.cmdChooseFolder1.Location = New System.Drawing.Point(314, 16)
        Me.cmdChooseFolder1.Name = "cmdChooseFolder1"
        Me.cmdChooseFolder1.Size = New System.Drawing.Size(129, 22)
        Me.cmdChooseFolder1.TabIndex = 6
        Me.cmdChooseFolder1.Text = "Choose Folder..."
        Me.cmdChooseFolder1.UseVisualStyleBackColor = True
        Me.cmdChooseFolder1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'C1DockingTabPage2
        '
        Me.C1DockingTabPage2.Controls.Add(Me.frmGoAndProgress2)
        Me.C1DockingTabPage2.Controls.Add(Me.frmHandlingDuplicates2)
        Me.C1DockingTabPage2.Controls.Add(Me.frmDataToCompare2)
        Me.C1DockingTabPage2.Controls.Add(Me.frmWhereToScan2)
        Me.C1DockingTabPage2.Location = New System.Drawing.Point(1, 45)
        Me.C1DockingTabPage2.Name = "C1DockingTabPage2"
        Me.C1DockingTabPage2.Size = New System.Drawing.Size(478, 354)
        Me.C1DockingTabPage2.TabIndex = 1
        Me.C1DockingTabPage2.Text = "&Contacts"
        '
        'frmGoAndProgress2
        '
        Me.frmGoAndProgress2.Controls.Add(Me.cmdDelete2)
        Me.frmGoAndProgress2.Controls.Add(Me.ProgressBar2)
        Me.frmGoAndProgress2.Controls.Add(Me.lblFolderName2)
        Me.frmGoAndProgress2.Location = New System.Drawing.Point(8, 233)
        Me.frmGoAndProgress2.Name = "frmGoAndProgress2"
        Me.frmGoAndProgress2.Size = New System.Drawing.Size(450, 78)
        Me.frmGoAndProgress2.TabIndex = 7
        Me.frmGoAndProgress2.TabStop = False
        Me.frmGoAndProgress2.Text = "Remove Duplicates"
        '
        'cmdDelete2
        '
        Me.cmdDelete2.Image = Global.DupElimProp.My.Resources.Resources.DuplicateContacts
        Me.cmdDelete2.Location = New System.Drawing.Point(314, 20)
        Me.cmdDelete2.Name = "cmdDelete2"
        Me.cmdDelete2.Size = New System.Drawing.Size(129, 24)
        Me.cmdDelete2.TabIndex = 2
        Me.cmdDelete2.Text = "Remove Now..."
        Me.cmdDelete2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDelete2.UseVisualStyleBackColor = True
        Me.cmdDelete2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(10, 54)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(434, 16)
        Me.ProgressBar2.TabIndex = 1
        '
        'lblFolderName2
        '
        Me.lblFolderName2.Location = New System.Drawing.Point(8, 30)
        Me.lblFolderName2.Name = "lblFolderName2"
        Me.lblFolderName2.Size = New System.Drawing.Size(262, 20)
        Me.lblFolderName2.TabIndex = 0
        Me.lblFolderName2.Text = "Progress"
        Me.lblFolderName2.UseMnemonic = True
        '
        'frmHandlingDuplicates2
        '
        Me.frmHandlingDuplicates2.Controls.Add(Me.txtMoveTo2)
        Me.frmHandlingDuplicates2.Controls.Add(Me.cmdMoveTo2)
        Me.frmHandlingDuplicates2.Controls.Add(Me.optMove2)
        Me.frmHandlingDuplicates2.Controls.Add(Me.optDelete2)
        Me.frmHandlingDuplicates2.Location = New System.Drawing.Point(8, 168)
        Me.frmHandlingDuplicates2.Name = "frmHandlingDuplicates2"
        Me.frmHandlingDuplicates2.Size = New System.Drawing.Size(450, 65)
        Me.frmHandlingDuplicates2.TabIndex = 6
        Me.frmHandlingDuplicates2.TabStop = False
        Me.frmHandlingDuplicates2.Text = "Handling Duplicates"
        '
        'txtMoveTo2
        '
        Me.txtMoveTo2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtMoveTo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMoveTo2.Location = New System.Drawing.Point(158, 38)
        Me.txtMoveTo2.Name = "txtMoveTo2"
        Me.txtMoveTo2.Size = New System.Drawing.Size(168, 18)
        Me.txtMoveTo2.TabIndex = 3
        Me.txtMoveTo2.Tag = Nothing
        Me.txtMoveTo2.TextDetached = True
        Me.txtMoveTo2.VisualStyle = C1.Win.C1Input.VisualStyle.Office2010
        Me.txtMoveTo2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'cmdMoveTo2
        '
        Me.cmdMoveTo2.Location = New System.Drawing.Point(334, 36)
        Me.cmdMoveTo2.Name = "cmdMoveTo2"
        Me.cmdMoveTo2.Size = New System.Drawing.Size(110, 22)
        Me.cmdMoveTo2.TabIndex = 2
        Me.cmdMoveTo2.Text = "Choose Folder..."
        Me.cmdMoveTo2.UseVisualStyleBackColor = True
        Me.cmdMoveTo2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'optMove2
        '
        Me.optMove2.AutoSize = True
        Me.optMove2.Location = New System.Drawing.Point(22, 38)
        Me.optMove2.Name = "optMove2"
        Me.optMove2.Size = New System.Drawing.Size(136, 17)
        Me.optMove2.TabIndex = 1
        Me.optMove2.TabStop = True
        Me.optMove2.Text = "Move the duplicates to:"
        Me.optMove2.UseVisualStyleBackColor = True
        '
        'optDelete2
        '
        Me.optDelete2.AutoSize = True
        Me.optDelete2.Location = New System.Drawing.Point(22, 18)
        Me.optDelete2.Name = "optDelete2"
        Me.optDelete2.Size = New System.Drawing.Size(125, 17)
        Me.optDelete2.TabIndex = 0
        Me.optDelete2.TabStop = True
        Me.optDelete2.Text = "Delete the duplicates"
        Me.optDelete2.UseVisualStyleBackColor = True
        '
        'frmDataToCompare2
        '
        Me.frmDataToCompare2.Controls.Add(Me.chkBusinessFax)
        Me.frmDataToCompare2.Controls.Add(Me.chkBusinessTelephone)
        Me.frmDataToCompare2.Controls.Add(Me.chkFileAs)
        Me.frmDataToCompare2.Controls.Add(Me.chkMobilePhone)
        Me.frmDataToCompare2.Controls.Add(Me.chkNotesArea)
        Me.frmDataToCompare2.Controls.Add(Me.chkEmailAddress)
        Me.frmDataToCompare2.Controls.Add(Me.chkHomePhone)
        Me.frmDataToCompare2.Controls.Add(Me.chkHomeAddress)
        Me.frmDataToCompare2.Controls.Add(Me.chkBusinessAddress)
        Me.frmDataToCompare2.Controls.Add(Me.chkCompanyName)
        Me.frmDataToCompare2.Controls.Add(Me.chkLastName)
        Me.frmDataToCompare2.Controls.Add(Me.chkFirstName)
        Me.frmDataToCompare2.Location = New System.Drawing.Point(9, 88)
        Me.frmDataToCompare2.Name = "frmDataToCompare2"
        Me.frmDataToCompare2.Size = New System.Drawing.Size(450, 80)
        Me.frmDataToCompare2.TabIndex = 5
        Me.frmDataToCompare2.TabStop = False
        Me.frmDataToCompare2.Text = "Data To Compare"
        '
        'chkBusinessFax
        '
        Me.chkBusinessFax.AutoSize = True
        Me.chkBusinessFax.Location = New System.Drawing.Point(344, 58)
        Me.chkBusinessFax.Name = "chkBusinessFax"
        Me.chkBusinessFax.Size = New System.Drawing.Size(88, 17)
        Me.chkBusinessFax.TabIndex = 11
        Me.chkBusinessFax.Text = "Business Fax"
        Me.chkBusinessFax.UseVisualStyleBackColor = True
        '
        'chkBusinessTelephone
        '
        Me.chkBusinessTelephone.AutoSize = True
        Me.chkBusinessTelephone.Location = New System.Drawing.Point(344, 38)
        Me.chkBusinessTelephone.Name = "chkBusinessTelephone"
        Me.chkBusinessTelephone.Size = New System.Drawing.Size(102, 17)
        Me.chkBusinessTelephone.TabIndex = 10
        Me.chkBusinessTelephone.Text = "Business Phone"
        Me.chkBusinessTelephone.UseVisualStyleBackColor = True
        '
        'chkFileAs
        '
        Me.chkFileAs.AutoSize = True
        Me.chkFileAs.Location = New System.Drawing.Point(344, 18)
        Me.chkFileAs.Name = "chkFileAs"
        Me.chkFileAs.Size = New System.Drawing.Size(57, 17)
        Me.chkFileAs.TabIndex = 9
        Me.chkFileAs.Text = "File As"
        Me.chkFileAs.UseVisualStyleBackColor = True
        '
        'chkMobilePhone
        '
        Me.chkMobilePhone.AutoSize = True
        Me.chkMobilePhone.Location = New System.Drawing.Point(234, 58)
        Me.chkMobilePhone.Name = "chkMobilePhone"
        Me.chkMobilePhone.Size = New System.Drawing.Size(91, 17)
        Me.chkMobilePhone.TabIndex = 8
        Me.chkMobilePhone.Text = "Mobile Phone"
        Me.chkMobilePhone.UseVisualStyleBackColor = True
        '
        'chkNotesArea
        '
        Me.chkNotesArea.AutoSize = True
        Me.chkNotesArea.Location = New System.Drawing.Point(234, 38)
        Me.chkNotesArea.Name = "chkNotesArea"
        Me.chkNotesArea.Size = New System.Drawing.Size(79, 17)
        Me.chkNotesArea.TabIndex = 7
        Me.chkNotesArea.Text = "Notes Area"
        Me.chkNotesArea.UseVisualStyleBackColor = True
        '
        'chkEmailAddress
        '
        Me.chkEmailAddress.AutoSize = True
        Me.chkEmailAddress.Location = New System.Drawing.Point(234, 18)
        Me.chkEmailAddress.Name = "chkEmailAddress"
        Me.chkEmailAddress.Size = New System.Drawing.Size(92, 17)
        Me.chkEmailAddress.TabIndex = 6
        Me.chkEmailAddress.Text = "Email Address"
        Me.chkEmailAddress.UseVisualStyleBackColor = True
        '
        'chkHomePhone
        '
        Me.chkHomePhone.AutoSize = True
        Me.chkHomePhone.Location = New System.Drawing.Point(122, 58)
        Me.chkHomePhone.Name = "chkHomePhone"
        Me.chkHomePhone.Size = New System.Drawing.Size(88, 17)
        Me.chkHomePhone.TabIndex = 5
        Me.chkHomePhone.Text = "Home Phone"
        Me.chkHomePhone.UseVisualStyleBackColor = True
        '
        'chkHomeAddress
        '
        Me.chkHomeAddress.AutoSize = True
        Me.chkHomeAddress.Location = New System.Drawing.Point(122, 38)
        Me.chkHomeAddress.Name = "chkHomeAddress"
        Me.chkHomeAddress.Size = New System.Drawing.Size(95, 17)
        Me.chkHomeAddress.TabIndex = 4
        Me.chkHomeAddress.Text = "Home Address"
        Me.chkHomeAddress.UseVisualStyleBackColor = True
        '
        'chkBusinessAddress
        '
        Me.chkBusinessAddress.AutoSize = True
        Me.chkBusinessAddress.Location = New System.Drawing.Point(122, 18)
        Me.chkBusinessAddress.Name = "chkBusinessAddress"
        Me.chkBusinessAddress.Size = New System.Drawing.Size(109, 17)
        Me.chkBusinessAddress.TabIndex = 3
        Me.chkBusinessAddress.Text = "Business Address"
        Me.chkBusinessAddress.UseVisualStyleBackColor = True
        '
        'chkCompanyName
        '
        Me.chkCompanyName.AutoSize = True
        Me.chkCompanyName.Location = New System.Drawing.Point(12, 58)
        Me.chkCompanyName.Name = "chkCompanyName"
        Me.chkCompanyName.Size = New System.Drawing.Size(101, 17)
        Me.chkCompanyName.TabIndex = 2
        Me.chkCompanyName.Text = "Company Name"
        Me.chkCompanyName.UseVisualStyleBackColor = True
        '
        'chkLastName
        '
        Me.chkLastName.AutoSize = True
        Me.chkLastName.Location = New System.Drawing.Point(12, 38)
        Me.chkLastName.Name = "chkLastName"
        Me.chkLastName.Size = New System.Drawing.Size(77, 17)
        Me.chkLastName.TabIndex = 1
        Me.chkLastName.Text = "Last Name"
        Me.chkLastName.UseVisualStyleBackColor = True
        '
        'chkFirstName
        '
        Me.chkFirstName.AutoSize = True
        Me.chkFirstName.Location = New System.Drawing.Point(12, 18)
        Me.chkFirstName.Name = "chkFirstName"
        Me.chkFirstName.Size = New System.Drawing.Size(76, 17)
        Me.chkFirstName.TabIndex = 0
        Me.chkFirstName.Text = "First Name"
        Me.chkFirstName.UseVisualStyleBackColor = True
        '
        'frmWhereToScan2
        '
        Me.frmWhereToScan2.Controls.Add(Me.lstFolderName2)
        Me.frmWhereToScan2.Controls.Add(Me.cmdChooseMulti2)
        Me.frmWhereToScan2.Controls.Add(Me.cmdChooseFolder2)
        Me.frmWhereToScan2.Location = New System.Drawing.Point(8, 8)
        Me.frmWhereToScan2.Name = "frmWhereToScan2"
        Me.frmWhereToScan2.Size = New System.Drawing.Size(450, 79)
        Me.frmWhereToScan2.TabIndex = 4
        Me.frmWhereToScan2.TabStop = False
        Me.frmWhereToScan2.Text = "Where To Scan"
        '
        'lstFolderName2
        '
        Me.lstFolderName2.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.lstFolderName2.Caption = ""
        Me.lstFolderName2.ColumnHeaders = False
        Me.lstFolderName2.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.lstFolderName2.DeadAreaBackColor = System.Drawing.SystemColors.ControlDark
        Me.lstFolderName2.ExtendRightColumn = True
        Me.lstFolderName2.Images.Add(CType(resources.GetObject("lstFolderName2.Images"), System.Drawing.Image))
        Me.lstFolderName2.Location = New System.Drawing.Point(8, 16)
        Me.lstFolderName2.MatchEntryTimeout = CType(2000, Long)
        Me.lstFolderName2.Name = "lstFolderName2"
        '
        '
        '
        Me.lstFolderName2.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.lstFolderName2.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.lstFolderName2.PreviewInfo.ZoomFactor = 75.0R
        Me.lstFolderName2.PrintInfo.PageSettings = CType(resources.GetObject("lstFolderName2.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.lstFolderName2.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.lstFolderName2.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.lstFolderName2.ShowHeaderCheckBox = False
        Me.lstFolderName2.Size = New System.Drawing.Size(298, 56)
        Me.lstFolderName2.TabIndex = 8
        Me.lstFolderName2.Text = "C1List2"
        '
        '
        '
        Me.lstFolderName2.PropBag = resources.GetString("lstFolderName2.PropBag")
        '
        'cmdChooseMulti2
        '
        Me.cmdChooseMulti2.Location = New System.Drawing.Point(314, 44)
        Me.cmdChooseMulti2.Name = "cmdChooseMulti2"
        Me.cmdChooseMulti2.Size = New System.Drawing.Size(129, 22)
        Me.cmdChooseMulti2.TabIndex = 7
        Me.cmdChooseMulti2.Text = "Choose Multi Folder..."
        Me.cmdChooseMulti2.UseVisualStyleBackColor = True
        Me.cmdChooseMulti2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'cmdChooseFolder2
        '
        Me.cmdChooseFolder2.Location = New System.Drawing.Point(314, 16)
        Me.cmdChooseFolder2.Name = "cmdChooseFolder2"
        Me.cmdChooseFolder2.Size = New System.Drawing.Size(129, 22)
        Me.cmdChooseFolder2.TabIndex = 6
        Me.cmdChooseFolder2.Text = "Choose Folder..."
        Me.cmdChooseFolder2.UseVisualStyleBackColor = True
        Me.cmdChooseFolder2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'C1DockingTabPage3
        '
        Me.C1DockingTabPage3.Controls.Add(Me.frmGoAndProgress3)
        Me.C1DockingTabPage3.Controls.Add(Me.frmHandlingDuplicates3)
        Me.C1DockingTabPage3.Controls.Add(Me.frmDataToCompare3)
        Me.C1DockingTabPage3.Controls.Add(Me.frmWhereToScan3)
        Me.C1DockingTabPage3.Location = New System.Drawing.Point(1, 45)
        Me.C1DockingTabPage3.Name = "C1DockingTabPage3"
        Me.C1DockingTabPage3.Size = New System.Drawing.Size(478, 354)
        Me.C1DockingTabPage3.TabIndex = 2
        Me.C1DockingTabPage3.Text = "&Appointments"
        '
        'frmGoAndProgress3
        '
        Me.frmGoAndProgress3.Controls.Add(Me.cmdDelete3)
        Me.frmGoAndProgress3.Controls.Add(Me.ProgressBar3)
        Me.frmGoAndProgress3.Controls.Add(Me.lblFolderName3)
        Me.frmGoAndProgress3.Location = New System.Drawing.Point(8, 233)
        Me.frmGoAndProgress3.Name = "frmGoAndProgress3"
        Me.frmGoAndProgress3.Size = New System.Drawing.Size(450, 78)
        Me.frmGoAndProgress3.TabIndex = 11
        Me.frmGoAndProgress3.TabStop = False
        Me.frmGoAndProgress3.Text = "Remove Duplicates"
        '
        'cmdDelete3
        '
        Me.cmdDelete3.Image = Global.DupElimProp.My.Resources.Resources.DuplicateAppointments
        Me.cmdDelete3.Location = New System.Drawing.Point(314, 20)
        Me.cmdDelete3.Name = "cmdDelete3"
        Me.cmdDelete3.Size = New System.Drawing.Size(129, 24)
        Me.cmdDelete3.TabIndex = 2
        Me.cmdDelete3.Text = "Remove Now..."
        Me.cmdDelete3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDelete3.UseVisualStyleBackColor = True
        Me.cmdDelete3.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'ProgressBar3
        '
        Me.ProgressBar3.Location = New System.Drawing.Point(10, 54)
        Me.ProgressBar3.Name = "ProgressBar3"
        Me.ProgressBar3.Size = New System.Drawing.Size(434, 16)
        Me.ProgressBar3.TabIndex = 1
        '
        'lblFolderName3
        '
        Me.lblFolderName3.Location = New System.Drawing.Point(8, 30)
        Me.lblFolderName3.Name = "lblFolderName3"
        Me.lblFolderName3.Size = New System.Drawing.Size(262, 20)
        Me.lblFolderName3.TabIndex = 0
        Me.lblFolderName3.Text = "Progress"
        Me.lblFolderName3.UseMnemonic = True
        '
        'frmHandlingDuplicates3
        '
        Me.frmHandlingDuplicates3.Controls.Add(Me.txtMoveTo3)
        Me.frmHandlingDuplicates3.Controls.Add(Me.cmdMoveTo3)
        Me.frmHandlingDuplicates3.Controls.Add(Me.optMove3)
        Me.frmHandlingDuplicates3.Controls.Add(Me.optDelete3)
        Me.frmHandlingDuplicates3.Location = New System.Drawing.Point(8, 168)
        Me.frmHandlingDuplicates3.Name = "frmHandlingDuplicates3"
        Me.frmHandlingDuplicates3.Size = New System.Drawing.Size(450, 65)
        Me.frmHandlingDuplicates3.TabIndex = 10
        Me.frmHandlingDuplicates3.TabStop = False
        Me.frmHandlingDuplicates3.Text = "Handling Duplicates"
        '
        'txtMoveTo3
        '
        Me.txtMoveTo3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtMoveTo3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMoveTo3.Location = New System.Drawing.Point(158, 38)
        Me.txtMoveTo3.Name = "txtMoveTo3"
        Me.txtMoveTo3.Size = New System.Drawing.Size(168, 18)
        Me.txtMoveTo3.TabIndex = 3
        Me.txtMoveTo3.Tag = Nothing
        Me.txtMoveTo3.TextDetached = True
        Me.txtMoveTo3.VisualStyle = C1.Win.C1Input.VisualStyle.Office2010
        Me.txtMoveTo3.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'cmdMoveTo3
        '
        Me.cmdMoveTo3.Location = New System.Drawing.Point(334, 36)
        Me.cmdMoveTo3.Name = "cmdMoveTo3"
        Me.cmdMoveTo3.Size = New System.Drawing.Size(110, 22)
        Me.cmdMoveTo3.TabIndex = 2
        Me.cmdMoveTo3.Text = "Choose Folder..."
        Me.cmdMoveTo3.UseVisualStyleBackColor = True
        Me.cmdMoveTo3.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'optMove3
        '
        Me.optMove3.AutoSize = True
        Me.optMove3.Location = New System.Drawing.Point(22, 38)
        Me.optMove3.Name = "optMove3"
        Me.optMove3.Size = New System.Drawing.Size(136, 17)
        Me.optMove3.TabIndex = 1
        Me.optMove3.TabStop = True
        Me.optMove3.Text = "Move the duplicates to:"
        Me.optMove3.UseVisualStyleBackColor = True
        '
        'optDelete3
        '
        Me.optDelete3.AutoSize = True
        Me.optDelete3.Location = New System.Drawing.Point(22, 18)
        Me.optDelete3.Name = "optDelete3"
        Me.optDelete3.Size = New System.Drawing.Size(125, 17)
        Me.optDelete3.TabIndex = 0
        Me.optDelete3.TabStop = True
        Me.optDelete3.Text = "Delete the duplicates"
        Me.optDelete3.UseVisualStyleBackColor = True
        '
        'frmDataToCompare3
        '
        Me.frmDataToCompare3.Controls.Add(Me.chkRequiredAttendees)
        Me.frmDataToCompare3.Controls.Add(Me.chkRecurrenceState)
        Me.frmDataToCompare3.Controls.Add(Me.chkCategories)
        Me.frmDataToCompare3.Controls.Add(Me.chkAppointmentBody)
        Me.frmDataToCompare3.Controls.Add(Me.chkEnd)
        Me.frmDataToCompare3.Controls.Add(Me.chkStart)
        Me.frmDataToCompare3.Controls.Add(Me.chkLocation)
        Me.frmDataToCompare3.Controls.Add(Me.chkAppointmentSubject)
        Me.frmDataToCompare3.Location = New System.Drawing.Point(9, 88)
        Me.frmDataToCompare3.Name = "frmDataToCompare3"
        Me.frmDataToCompare3.Size = New System.Drawing.Size(450, 80)
        Me.frmDataToCompare3.TabIndex = 9
        Me.frmDataToCompare3.TabStop = False
        Me.frmDataToCompare3.Text = "Data To Compare"
        '
        'chkRequiredAttendees
        '
        Me.chkRequiredAttendees.AutoSize = True
        Me.chkRequiredAttendees.Location = New System.Drawing.Point(280, 38)
        Me.chkRequiredAttendees.Name = "chkRequiredAttendees"
        Me.chkRequiredAttendees.Size = New System.Drawing.Size(120, 17)
        Me.chkRequiredAttendees.TabIndex = 7
        Me.chkRequiredAttendees.Text = "Required Attendees"
        Me.chkRequiredAttendees.UseVisualStyleBackColor = True
        '
        'chkRecurrenceState
        '
        Me.chkRecurrenceState.AutoSize = True
        Me.chkRecurrenceState.Location = New System.Drawing.Point(280, 18)
        Me.chkRecurrenceState.Name = "chkRecurrenceState"
        Me.chkRecurrenceState.Size = New System.Drawing.Size(87, 17)
        Me.chkRecurrenceState.TabIndex = 6
        Me.chkRecurrenceState.Text = "Recurrences"
        Me.chkRecurrenceState.UseVisualStyleBackColor = True
        '
        'chkCategories
        '
        Me.chkCategories.AutoSize = True
        Me.chkCategories.Location = New System.Drawing.Point(144, 58)
        Me.chkCategories.Name = "chkCategories"
        Me.chkCategories.Size = New System.Drawing.Size(76, 17)
        Me.chkCategories.TabIndex = 5
        Me.chkCategories.Text = "Categories"
        Me.chkCategories.UseVisualStyleBackColor = True
        '
        'chkAppointmentBody
        '
        Me.chkAppointmentBody.AutoSize = True
        Me.chkAppointmentBody.Location = New System.Drawing.Point(144, 38)
        Me.chkAppointmentBody.Name = "chkAppointmentBody"
        Me.chkAppointmentBody.Size = New System.Drawing.Size(50, 17)
        Me.chkAppointmentBody.TabIndex = 4
        Me.chkAppointmentBody.Text = "Body"
        Me.chkAppointmentBody.UseVisualStyleBackColor = True
        '
        'chkEnd
        '
        Me.chkEnd.AutoSize = True
        Me.chkEnd.Location = New System.Drawing.Point(144, 18)
        Me.chkEnd.Name = "chkEnd"
        Me.chkEnd.Size = New System.Drawing.Size(45, 17)
        Me.chkEnd.TabIndex = 3
        Me.chkEnd.Text = "End"
        Me.chkEnd.UseVisualStyleBackColor = True
        '
        'chkStart
        '
        Me.chkStart.AutoSize = True
        Me.chkStart.Location = New System.Drawing.Point(12, 58)
        Me.chkStart.Name = "chkStart"
        Me.chkStart.Size = New System.Drawing.Size(48, 17)
        Me.chkStart.TabIndex = 2
        Me.chkStart.Text = "Start"
        Me.chkStart.UseVisualStyleBackColor = True
        '
        'chkLocation
        '
        Me.chkLocation.AutoSize = True
        Me.chkLocation.Location = New System.Drawing.Point(12, 38)
        Me.chkLocation.Name = "chkLocation"
        Me.chkLocation.Size = New System.Drawing.Size(67, 17)
        Me.chkLocation.TabIndex = 1
        Me.chkLocation.Text = "Location"
        Me.chkLocation.UseVisualStyleBackColor = True
        '
        'chkAppointmentSubject
        '
        Me.chkAppointmentSubject.AutoSize = True
        Me.chkAppointmentSubject.Location = New System.Drawing.Point(12, 18)
        Me.chkAppointmentSubject.Name = "chkAppointmentSubject"
        Me.chkAppointmentSubject.Size = New System.Drawing.Size(62, 17)
        Me.chkAppointmentSubject.TabIndex = 0
        Me.chkAppointmentSubject.Text = "Subject"
        Me.chkAppointmentSubject.UseVisualStyleBackColor = True
        '
        'frmWhereToScan3
        '
        Me.frmWhereToScan3.Controls.Add(Me.lstFolderName3)
        Me.frmWhereToScan3.Controls.Add(Me.cmdChooseMulti3)
        Me.frmWhereToScan3.Controls.Add(Me.cmdChooseFolder3)
        Me.frmWhereToScan3.Location = New System.Drawing.Point(8, 8)
        Me.frmWhereToScan3.Name = "frmWhereToScan3"
        Me.frmWhereToScan3.Size = New System.Drawing.Size(450, 79)
        Me.frmWhereToScan3.TabIndex = 8
        Me.frmWhereToScan3.TabStop = False
        Me.frmWhereToScan3.Text = "Where To Scan"
        '
        'lstFolderName3
        '
        Me.lstFolderName3.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.lstFolderName3.Caption = ""
        Me.lstFolderName3.ColumnHeaders = False
        Me.lstFolderName3.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.lstFolderName3.DeadAreaBackColor = System.Drawing.SystemColors.ControlDark
        Me.lstFolderName3.ExtendRightColumn = True
        Me.lstFolderName3.Images.Add(CType(resources.GetObject("lstFolderName3.Images"), System.Drawing.Image))
        Me.lstFolderName3.Location = New System.Drawing.Point(8, 16)
        Me.lstFolderName3.MatchEntryTimeout = CType(2000, Long)
        Me.lstFolderName3.Name = "lstFolderName3"
        '
        '
        '
        Me.lstFolderName3.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.lstFolderName3.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.lstFolderName3.PreviewInfo.ZoomFactor = 75.0R
        Me.lstFolderName3.PrintInfo.PageSettings = CType(resources.GetObject("lstFolderName3.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.lstFolderName3.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.lstFolderName3.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.lstFolderName3.ShowHeaderCheckBox = False
        Me.lstFolderName3.Size = New System.Drawing.Size(298, 56)
        Me.lstFolderName3.TabIndex = 8
        Me.lstFolderName3.Text = "C1List2"
        '
        '
        '
        Me.lstFolderName3.PropBag = resources.GetString("lstFolderName3.PropBag")
        '
        'cmdChooseMulti3
        '
        Me.cmdChooseMulti3.Location = New System.Drawing.Point(314, 44)
        Me.cmdChooseMulti3.Name = "cmdChooseMulti3"
        Me.cmdChooseMulti3.Size = New System.Drawing.Size(129, 22)
        Me.cmdChooseMulti3.TabIndex = 7
        Me.cmdChooseMulti3.Text = "Choose Multi Folder..."
        Me.cmdChooseMulti3.UseVisualStyleBackColor = True
        Me.cmdChooseMulti3.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'cmdChooseFolder3
        '
        Me.cmdChooseFolder3.Location = New System.Drawing.Point(314, 16)
        Me.cmdChooseFolder3.Name = "cmdChooseFolder3"
        Me.cmdChooseFolder3.Size = New System.Drawing.Size(129, 22)
        Me.cmdChooseFolder3.TabIndex = 6
        Me.cmdChooseFolder3.Text = "Choose Folder..."
        Me.cmdChooseFolder3.UseVisualStyleBackColor = True
        Me.cmdChooseFolder3.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'C1DockingTabPage4
        '
        Me.C1DockingTabPage4.Controls.Add(Me.frmGoAndProgress4)
        Me.C1DockingTabPage4.Controls.Add(Me.frmHandlingDuplicates4)
        Me.C1DockingTabPage4.Controls.Add(Me.frmDataToCompare4)
        Me.C1DockingTabPage4.Controls.Add(Me.frmWhereToScan4)
        Me.C1DockingTabPage4.Location = New System.Drawing.Point(1, 45)
        Me.C1DockingTabPage4.Name = "C1DockingTabPage4"
        Me.C1DockingTabPage4.Size = New System.Drawing.Size(478, 354)
        Me.C1DockingTabPage4.TabIndex = 3
        Me.C1DockingTabPage4.Text = "&Tasks"
        '
        'frmGoAndProgress4
        '
        Me.frmGoAndProgress4.Controls.Add(Me.cmdDelete4)
        Me.frmGoAndProgress4.Controls.Add(Me.ProgressBar4)
        Me.frmGoAndProgress4.Controls.Add(Me.lblFolderName4)
        Me.frmGoAndProgress4.Location = New System.Drawing.Point(8, 233)
        Me.frmGoAndProgress4.Name = "frmGoAndProgress4"
        Me.frmGoAndProgress4.Size = New System.Drawing.Size(450, 78)
        Me.frmGoAndProgress4.TabIndex = 11
        Me.frmGoAndProgress4.TabStop = False
        Me.frmGoAndProgress4.Text = "Remove Duplicates"
        '
        'cmdDelete4
        '
        Me.cmdDelete4.Image = Global.DupElimProp.My.Resources.Resources.DuplicateTasks
        Me.cmdDelete4.Location = New System.Drawing.Point(314, 20)
        Me.cmdDelete4.Name = "cmdDelete4"
        Me.cmdDelete4.Size = New System.Drawing.Size(129, 24)
        Me.cmdDelete4.TabIndex = 2
        Me.cmdDelete4.Text = "Remove Now..."
        Me.cmdDelete4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDelete4.UseVisualStyleBackColor = True
        Me.cmdDelete4.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'ProgressBar4
        '
        Me.ProgressBar4.Location = New System.Drawing.Point(10, 54)
        Me.ProgressBar4.Name = "ProgressBar4"
        Me.ProgressBar4.Size = New System.Drawing.Size(434, 16)
        Me.ProgressBar4.TabIndex = 1
        '
        'lblFolderName4
        '
        Me.lblFolderName4.Location = New System.Drawing.Point(8, 30)
        Me.lblFolderName4.Name = "lblFolderName4"
        Me.lblFolderName4.Size = New System.Drawing.Size(262, 20)
        Me.lblFolderName4.TabIndex = 0
        Me.lblFolderName4.Text = "Progress"
        Me.lblFolderName4.UseMnemonic = True
        '
        'frmHandlingDuplicates4
        '
        Me.frmHandlingDuplicates4.Controls.Add(Me.txtMoveTo4)
        Me.frmHandlingDuplicates4.Controls.Add(Me.cmdMoveTo4)
        Me.frmHandlingDuplicates4.Controls.Add(Me.optMove4)
        Me.frmHandlingDuplicates4.Controls.Add(Me.optDelete4)
        Me.frmHandlingDuplicates4.Location = New System.Drawing.Point(8, 168)
        Me.frmHandlingDuplicates4.Name = "frmHandlingDuplicates4"
        Me.frmHandlingDuplicates4.Size = New System.Drawing.Size(450, 65)
        Me.frmHandlingDuplicates4.TabIndex = 10
        Me.frmHandlingDuplicates4.TabStop = False
        Me.frmHandlingDuplicates4.Text = "Handling Duplicates"
        '
        'txtMoveTo4
        '
        Me.txtMoveTo4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtMoveTo4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMoveTo4.Location = New System.Drawing.Point(158, 38)
        Me.txtMoveTo4.Name = "txtMoveTo4"
        Me.txtMoveTo4.Size = New System.Drawing.Size(168, 18)
        Me.txtMoveTo4.TabIndex = 3
        Me.txtMoveTo4.Tag = Nothing
        Me.txtMoveTo4.TextDetached = True
        Me.txtMoveTo4.VisualStyle = C1.Win.C1Input.VisualStyle.Office2010
        Me.txtMoveTo4.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'cmdMoveTo4
        '
        Me.cmdMoveTo4.Location = New System.Drawing.Point(334, 36)
        Me.cmdMoveTo4.Name = "cmdMoveTo4"
        Me.cmdMoveTo4.Size = New System.Drawing.Size(110, 22)
        Me.cmdMoveTo4.TabIndex = 2
        Me.cmdMoveTo4.Text = "Choose Folder..."
        Me.cmdMoveTo4.UseVisualStyleBackColor = True
        Me.cmdMoveTo4.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'optMove4
        '
        Me.optMove4.AutoSize = True
        Me.optMove4.Location = New System.Drawing.Point(22, 38)
        Me.optMove4.Name = "optMove4"
        Me.optMove4.Size = New System.Drawing.Size(136, 17)
        Me.optMove4.TabIndex = 1
        Me.optMove4.TabStop = True
        Me.optMove4.Text = "Move the duplicates to:"
        Me.optMove4.UseVisualStyleBackColor = True
        '
        'optDelete4
        '
        Me.optDelete4.AutoSize = True
        Me.optDelete4.Location = New System.Drawing.Point(22, 18)
        Me.optDelete4.Name = "optDelete4"
        Me.optDelete4.Size = New System.Drawing.Size(125, 17)
        Me.optDelete4.TabIndex = 0
        Me.optDelete4.TabStop = True
        Me.optDelete4.Text = "Delete the duplicates"
        Me.optDelete4.UseVisualStyleBackColor = True
        '
        'frmDataToCompare4
        '
        Me.frmDataToCompare4.Controls.Add(Me.chkTaskBody)
        Me.frmDataToCompare4.Controls.Add(Me.chkTaskOwner)
        Me.frmDataToCompare4.Controls.Add(Me.chkTaskPercentComplete)
        Me.frmDataToCompare4.Controls.Add(Me.chkTaskImportance)
        Me.frmDataToCompare4.Controls.Add(Me.chkTaskStatus)
        Me.frmDataToCompare4.Controls.Add(Me.chkTaskStartDate)
        Me.frmDataToCompare4.Controls.Add(Me.chkTaskDueDate)
        Me.frmDataToCompare4.Controls.Add(Me.chkTaskSubject)
        Me.frmDataToCompare4.Location = New System.Drawing.Point(9, 88)
        Me.frmDataToCompare4.Name = "frmDataToCompare4"
        Me.frmDataToCompare4.Size = New System.Drawing.Size(450, 80)
        Me.frmDataToCompare4.TabIndex = 9
        Me.frmDataToCompare4.TabStop = False
        Me.frmDataToCompare4.Text = "Data To Compare"
        '
        'chkTaskBody
        '
        Me.chkTaskBody.AutoSize = True
        Me.chkTaskBody.Location = New System.Drawing.Point(294, 38)
        Me.chkTaskBody.Name = "chkTaskBody"
        Me.chkTaskBody.Size = New System.Drawing.Size(50, 17)
        Me.chkTaskBody.TabIndex = 7
        Me.chkTaskBody.Text = "Body"
        Me.chkTaskBody.UseVisualStyleBackColor = True
        '
        'chkTaskOwner
        '
        Me.chkTaskOwner.AutoSize = True
        Me.chkTaskOwner.Location = New System.Drawing.Point(294, 18)
        Me.chkTaskOwner.Name = "chkTaskOwner"
        Me.chkTaskOwner.Size = New System.Drawing.Size(57, 17)
        Me.chkTaskOwner.TabIndex = 6
        Me.chkTaskOwner.Text = "Owner"
        Me.chkTaskOwner.UseVisualStyleBackColor = True
        '
        'chkTaskPercentComplete
        '
        Me.chkTaskPercentComplete.AutoSize = True
        Me.chkTaskPercentComplete.Location = New System.Drawing.Point(162, 58)
        Me.chkTaskPercentComplete.Name = "chkTaskPercentComplete"
        Me.chkTaskPercentComplete.Size = New System.Drawing.Size(110, 17)
        Me.chkTaskPercentComplete.TabIndex = 5
        Me.chkTaskPercentComplete.Text = "Percent Complete"
        Me.chkTaskPercentComplete.UseVisualStyleBackColor = True
        '
        'chkTaskImportance
        '
        Me.chkTaskImportance.AutoSize = True
        Me.chkTaskImportance.Location = New System.Drawing.Point(162, 38)
        Me.chkTaskImportance.Name = "chkTaskImportance"
        Me.chkTaskImportance.Size = New System.Drawing.Size(57, 17)
        Me.chkTaskImportance.TabIndex = 4
        Me.chkTaskImportance.Text = "Priority"
        Me.chkTaskImportance.UseVisualStyleBackColor = True
        '
        'chkTaskStatus
        '
        Me.chkTaskStatus.AutoSize = True
        Me.chkTaskStatus.Location = New System.Drawing.Point(162, 18)
        Me.chkTaskStatus.Name = "chkTaskStatus"
        Me.chkTaskStatus.Size = New System.Drawing.Size(56, 17)
        Me.chkTaskStatus.TabIndex = 3
        Me.chkTaskStatus.Text = "Status"
        Me.chkTaskStatus.UseVisualStyleBackColor = True
        '
        'chkTaskStartDate
        '
        Me.chkTaskStartDate.AutoSize = True
        Me.chkTaskStartDate.Location = New System.Drawing.Point(12, 58)
        Me.chkTaskStartDate.Name = "chkTaskStartDate"
        Me.chkTaskStartDate.Size = New System.Drawing.Size(74, 17)
        Me.chkTaskStartDate.TabIndex = 2
        Me.chkTaskStartDate.Text = "Start Date"
        Me.chkTaskStartDate.UseVisualStyleBackColor = True
        '
        'chkTaskDueDate
        '
        Me.chkTaskDueDate.AutoSize = True
        Me.chkTaskDueDate.Location = New System.Drawing.Point(12, 38)
        Me.chkTaskDueDate.Name = "chkTaskDueDate"
        Me.chkTaskDueDate.Size = New System.Drawing.Size(72, 17)
        Me.chkTaskDueDate.TabIndex = 1
        Me.chkTaskDueDate.Text = "Due Date"
        Me.chkTaskDueDate.UseVisualStyleBackColor = True
        '
        'chkTaskSubject
        '
        Me.chkTaskSubject.AutoSize = True
        Me.chkTaskSubject.Location = New System.Drawing.Point(12, 18)
        Me.chkTaskSubject.Name = "chkTaskSubject"
        Me.chkTaskSubject.Size = New System.Drawing.Size(62, 17)
        Me.chkTaskSubject.TabIndex = 0
        Me.chkTaskSubject.Text = "Subject"
        Me.chkTaskSubject.UseVisualStyleBackColor = True
        '
        'frmWhereToScan4
        '
        Me.frmWhereToScan4.Controls.Add(Me.lstFolderName4)
        Me.frmWhereToScan4.Controls.Add(Me.cmdChooseMulti4)
        Me.frmWhereToScan4.Controls.Add(Me.cmdChooseFolder4)
        Me.frmWhereToScan4.Location = New System.Drawing.Point(8, 8)
        Me.frmWhereToScan4.Name = "frmWhereToScan4"
        Me.frmWhereToScan4.Size = New System.Drawing.Size(450, 79)
        Me.frmWhereToScan4.TabIndex = 8
        Me.frmWhereToScan4.TabStop = False
        Me.frmWhereToScan4.Text = "Where To Scan"
        '
        'lstFolderName4
        '
        Me.lstFolderName4.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.lstFolderName4.Caption = ""
        Me.lstFolderName4.ColumnHeaders = False
        Me.lstFolderName4.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.lstFolderName4.DeadAreaBackColor = System.Drawing.SystemColors.ControlDark
        Me.lstFolderName4.ExtendRightColumn = True
        Me.lstFolderName4.Images.Add(CType(resources.GetObject("lstFolderName4.Images"), System.Drawing.Image))
        Me.lstFolderName4.Location = New System.Drawing.Point(8, 16)
        Me.lstFolderName4.MatchEntryTimeout = CType(2000, Long)
        Me.lstFolderName4.Name = "lstFolderName4"
        '
        '
        '
        Me.lstFolderName4.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.lstFolderName4.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.lstFolderName4.PreviewInfo.ZoomFactor = 75.0R
        Me.lstFolderName4.PrintInfo.PageSettings = CType(resources.GetObject("lstFolderName4.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.lstFolderName4.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.lstFolderName4.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.lstFolderName4.ShowHeaderCheckBox = False
        Me.lstFolderName4.Size = New System.Drawing.Size(298, 56)
        Me.lstFolderName4.TabIndex = 8
        Me.lstFolderName4.Text = "C1List2"
        '
        '
        '
        Me.lstFolderName4.PropBag = resources.GetString("lstFolderName4.PropBag")
        '
        'cmdChooseMulti4
        '
        Me.cmdChooseMulti4.Location = New System.Drawing.Point(314, 44)
        Me.cmdChooseMulti4.Name = "cmdChooseMulti4"
        Me.cmdChooseMulti4.Size = New System.Drawing.Size(129, 22)
        Me.cmdChooseMulti4.TabIndex = 7
        Me.cmdChooseMulti4.Text = "Choose Multi Folder..."
        Me.cmdChooseMulti4.UseVisualStyleBackColor = True
        Me.cmdChooseMulti4.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'cmdChooseFolder4
        '
        Me.cmdChooseFolder4.Location = New System.Drawing.Point(314, 16)
        Me.cmdChooseFolder4.Name = "cmdChooseFolder4"
        Me.cmdChooseFolder4.Size = New System.Drawing.Size(129, 22)
        Me.cmdChooseFolder4.TabIndex = 6
        Me.cmdChooseFolder4.Text = "Choose Folder..."
        Me.cmdChooseFolder4.UseVisualStyleBackColor = True
        Me.cmdChooseFolder4.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'C1DockingTabPage5
        '
        Me.C1DockingTabPage5.Controls.Add(Me.frmGoAndProgress5)
        Me.C1DockingTabPage5.Controls.Add(Me.frmHandlingDuplicates5)
        Me.C1DockingTabPage5.Controls.Add(Me.frmDataToCompare5)
        Me.C1DockingTabPage5.Controls.Add(Me.frmWhereToScan5)
        Me.C1DockingTabPage5.Location = New System.Drawing.Point(1, 45)
        Me.C1DockingTabPage5.Name = "C1DockingTabPage5"
        Me.C1DockingTabPage5.Size = New System.Drawing.Size(478, 354)
        Me.C1DockingTabPage5.TabIndex = 4
        Me.C1DockingTabPage5.Text = "&Notes"
        '
        'frmGoAndProgress5
        '
        Me.frmGoAndProgress5.Controls.Add(Me.cmdDelete5)
        Me.frmGoAndProgress5.Controls.Add(Me.ProgressBar5)
        Me.frmGoAndProgress5.Controls.Add(Me.lblFolderName5)
        Me.frmGoAndProgress5.Location = New System.Drawing.Point(8, 233)
        Me.frmGoAndProgress5.Name = "frmGoAndProgress5"
        Me.frmGoAndProgress5.Size = New System.Drawing.Size(450, 78)
        Me.frmGoAndProgress5.TabIndex = 11
        Me.frmGoAndProgress5.TabStop = False
        Me.frmGoAndProgress5.Text = "Remove Duplicates"
        '
        'cmdDelete5
        '
        Me.cmdDelete5.Image = Global.DupElimProp.My.Resources.Resources.DuplicateNotes
        Me.cmdDelete5.Location = New System.Drawing.Point(314, 20)
        Me.cmdDelete5.Name = "cmdDelete5"
        Me.cmdDelete5.Size = New System.Drawing.Size(129, 24)
        Me.cmdDelete5.TabIndex = 2
        Me.cmdDelete5.Text = "Remove Now..."
        Me.cmdDelete5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDelete5.UseVisualStyleBackColor = True
        Me.cmdDelete5.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'ProgressBar5
        '
        Me.ProgressBar5.Location = New System.Drawing.Point(10, 54)
        Me.ProgressBar5.Name = "ProgressBar5"
        Me.ProgressBar5.Size = New System.Drawing.Size(434, 16)
        Me.ProgressBar5.TabIndex = 1
        '
        'lblFolderName5
        '
        Me.lblFolderName5.Location = New System.Drawing.Point(8, 30)
        Me.lblFolderName5.Name = "lblFolderName5"
        Me.lblFolderName5.Size = New System.Drawing.Size(262, 20)
        Me.lblFolderName5.TabIndex = 0
        Me.lblFolderName5.Text = "Progress"
        Me.lblFolderName5.UseMnemonic = True
        '
        'frmHandlingDuplicates5
        '
        Me.frmHandlingDuplicates5.Controls.Add(Me.txtMoveTo5)
        Me.frmHandlingDuplicates5.Controls.Add(Me.cmdMoveTo5)
        Me.frmHandlingDuplicates5.Controls.Add(Me.optMove5)
        Me.frmHandlingDuplicates5.Controls.Add(Me.optDelete5)
        Me.frmHandlingDuplicates5.Location = New System.Drawing.Point(8, 168)
        Me.frmHandlingDuplicates5.Name = "frmHandlingDuplicates5"
        Me.frmHandlingDuplicates5.Size = New System.Drawing.Size(450, 65)
        Me.frmHandlingDuplicates5.TabIndex = 10
        Me.frmHandlingDuplicates5.TabStop = False
        Me.frmHandlingDuplicates5.Text = "Handling Duplicates"
        '
        'txtMoveTo5
        '
        Me.txtMoveTo5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtMoveTo5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMoveTo5.Location = New System.Drawing.Point(158, 38)
        Me.txtMoveTo5.Name = "txtMoveTo5"
        Me.txtMoveTo5.Size = New System.Drawing.Size(168, 18)
        Me.txtMoveTo5.TabIndex = 3
        Me.txtMoveTo5.Tag = Nothing
        Me.txtMoveTo5.TextDetached = True
        Me.txtMoveTo5.VisualStyle = C1.Win.C1Input.VisualStyle.Office2010
        Me.txtMoveTo5.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'cmdMoveTo5
        '
        Me.cmdMoveTo5.Location = New System.Drawing.Point(334, 36)
        Me.cmdMoveTo5.Name = "cmdMoveTo5"
        Me.cmdMoveTo5.Size = New System.Drawing.Size(110, 22)
        Me.cmdMoveTo5.TabIndex = 2
        Me.cmdMoveTo5.Text = "Choose Folder..."
        Me.cmdMoveTo5.UseVisualStyleBackColor = True
        Me.cmdMoveTo5.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'optMove5
        '
        Me.optMove5.AutoSize = True
        Me.optMove5.Location = New System.Drawing.Point(22, 38)
        Me.optMove5.Name = "optMove5"
        Me.optMove5.Size = New System.Drawing.Size(136, 17)
        Me.optMove5.TabIndex = 1
        Me.optMove5.TabStop = True
        Me.optMove5.Text = "Move the duplicates to:"
        Me.optMove5.UseVisualStyleBackColor = True
        '
        'optDelete5
        '
        Me.optDelete5.AutoSize = True
        Me.optDelete5.Location = New System.Drawing.Point(22, 18)
        Me.optDelete5.Name = "optDelete5"
        Me.optDelete5.Size = New System.Drawing.Size(125, 17)
        Me.optDelete5.TabIndex = 0
        Me.optDelete5.TabStop = True
        Me.optDelete5.Text = "Delete the duplicates"
        Me.optDelete5.UseVisualStyleBackColor = True
        '
        'frmDataToCompare5
        '
        Me.frmDataToCompare5.Controls.Add(Me.chkNoteColor)
        Me.frmDataToCompare5.Controls.Add(Me.chkNoteBody)
        Me.frmDataToCompare5.Controls.Add(Me.chkNoteSubject)
        Me.frmDataToCompare5.Location = New System.Drawing.Point(9, 88)
        Me.frmDataToCompare5.Name = "frmDataToCompare5"
        Me.frmDataToCompare5.Size = New System.Drawing.Size(450, 80)
        Me.frmDataToCompare5.TabIndex = 9
        Me.frmDataToCompare5.TabStop = False
        Me.frmDataToCompare5.Text = "Data To Compare"
        '
        'chkNoteColor
        '
        Me.chkNoteColor.AutoSize = True
        Me.chkNoteColor.Location = New System.Drawing.Point(12, 58)
        Me.chkNoteColor.Name = "chkNoteColor"
        Me.chkNoteColor.Size = New System.Drawing.Size(50, 17)
        Me.chkNoteColor.TabIndex = 2
        Me.chkNoteColor.Text = "Color"
        Me.chkNoteColor.UseVisualStyleBackColor = True
        '
        'chkNoteBody
        '
        Me.chkNoteBody.AutoSize = True
        Me.chkNoteBody.Location = New System.Drawing.Point(12, 38)
        Me.chkNoteBody.Name = "chkNoteBody"
        Me.chkNoteBody.Size = New System.Drawing.Size(50, 17)
        Me.chkNoteBody.TabIndex = 1
        Me.chkNoteBody.Text = "Body"
        Me.chkNoteBody.UseVisualStyleBackColor = True
        '
        'chkNoteSubject
        '
        Me.chkNoteSubject.AutoSize = True
        Me.chkNoteSubject.Location = New System.Drawing.Point(12, 18)
        Me.chkNoteSubject.Name = "chkNoteSubject"
        Me.chkNoteSubject.Size = New System.Drawing.Size(62, 17)
        Me.chkNoteSubject.TabIndex = 0
        Me.chkNoteSubject.Text = "Subject"
        Me.chkNoteSubject.UseVisualStyleBackColor = True
        '
        'frmWhereToScan5
        '
        Me.frmWhereToScan5.Controls.Add(Me.lstFolderName5)
        Me.frmWhereToScan5.Controls.Add(Me.cmdChooseMulti5)
        Me.frmWhereToScan5.Controls.Add(Me.cmdChooseFolder5)
        Me.frmWhereToScan5.Location = New System.Drawing.Point(8, 8)
        Me.frmWhereToScan5.Name = "frmWhereToScan5"
        Me.frmWhereToScan5.Size = New System.Drawing.Size(450, 79)
        Me.frmWhereToScan5.TabIndex = 8
        Me.frmWhereToScan5.TabStop = False
        Me.frmWhereToScan5.Text = "Where To Scan"
        '
        'lstFolderName5
        '
        Me.lstFolderName5.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.lstFolderName5.Caption = ""
        Me.lstFolderName5.ColumnHeaders = False
        Me.lstFolderName5.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.lstFolderName5.DeadAreaBackColor = System.Drawing.SystemColors.ControlDark
        Me.lstFolderName5.ExtendRightColumn = True
        Me.lstFolderName5.Images.Add(CType(resources.GetObject("lstFolderName5.Images"), System.Drawing.Image))
        Me.lstFolderName5.Location = New System.Drawing.Point(8, 16)
        Me.lstFolderName5.MatchEntryTimeout = CType(2000, Long)
        Me.lstFolderName5.Name = "lstFolderName5"
        '
        '
        '
        Me.lstFolderName5.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.lstFolderName5.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.lstFolderName5.PreviewInfo.ZoomFactor = 75.0R
        Me.lstFolderName5.PrintInfo.PageSettings = CType(resources.GetObject("lstFolderName5.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.lstFolderName5.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.lstFolderName5.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.lstFolderName5.ShowHeaderCheckBox = False
        Me.lstFolderName5.Size = New System.Drawing.Size(298, 56)
        Me.lstFolderName5.TabIndex = 8
        Me.lstFolderName5.Text = "C1List2"
        '
        '
        '
        Me.lstFolderName5.PropBag = resources.GetString("lstFolderName5.PropBag")
        '
        'cmdChooseMulti5
        '
        Me.cmdChooseMulti5.Location = New System.Drawing.Point(314, 44)
        Me.cmdChooseMulti5.Name = "cmdChooseMulti5"
        Me.cmdChooseMulti5.Size = New System.Drawing.Size(129, 22)
        Me.cmdChooseMulti5.TabIndex = 7
        Me.cmdChooseMulti5.Text = "Choose Multi Folder..."
        Me.cmdChooseMulti5.UseVisualStyleBackColor = True
        Me.cmdChooseMulti5.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'cmdChooseFolder5
        '
        Me.cmdChooseFolder5.Location = New System.Drawing.Point(314, 16)
        Me.cmdChooseFolder5.Name = "cmdChooseFolder5"
        Me.cmdChooseFolder5.Size = New System.Drawing.Size(129, 22)
        Me.cmdChooseFolder5.TabIndex = 6
        Me.cmdChooseFolder5.Text = "Choose Folder..."
        Me.cmdChooseFolder5.UseVisualStyleBackColor = True
        Me.cmdChooseFolder5.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'C1DockingTabPage6
        '
        Me.C1DockingTabPage6.Controls.Add(Me.frmGoAndProgress6)
        Me.C1DockingTabPage6.Controls.Add(Me.frmHandlingDuplicates6)
        Me.C1DockingTabPage6.Controls.Add(Me.frmDataToCompare6)
        Me.C1DockingTabPage6.Controls.Add(Me.frmWhereToScan6)
        Me.C1DockingTabPage6.Location = New System.Drawing.Point(1, 45)
        Me.C1DockingTabPage6.Name = "C1DockingTabPage6"
        Me.C1DockingTabPage6.Size = New System.Drawing.Size(478, 354)
        Me.C1DockingTabPage6.TabIndex = 5
        Me.C1DockingTabPage6.Text = "&Journals"
        '
        'frmGoAndProgress6
        '
        Me.frmGoAndProgress6.Controls.Add(Me.cmdDelete6)
        Me.frmGoAndProgress6.Controls.Add(Me.ProgressBar6)
        Me.frmGoAndProgress6.Controls.Add(Me.lblFolderName6)
        Me.frmGoAndProgress6.Location = New System.Drawing.Point(8, 233)
        Me.frmGoAndProgress6.Name = "frmGoAndProgress6"
        Me.frmGoAndProgress6.Size = New System.Drawing.Size(450, 78)
        Me.frmGoAndProgress6.TabIndex = 11
        Me.frmGoAndProgress6.TabStop = False
        Me.frmGoAndProgress6.Text = "Remove Duplicates"
        '
        'cmdDelete6
        '
        Me.cmdDelete6.Image = Global.DupElimProp.My.Resources.Resources.DuplicateJournals
        Me.cmdDelete6.Location = New System.Drawing.Point(314, 20)
        Me.cmdDelete6.Name = "cmdDelete6"
        Me.cmdDelete6.Size = New System.Drawing.Size(129, 24)
        Me.cmdDelete6.TabIndex = 2
        Me.cmdDelete6.Text = "Remove Now..."
        Me.cmdDelete6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDelete6.UseVisualStyleBackColor = True
        Me.cmdDelete6.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'ProgressBar6
        '
        Me.ProgressBar6.Location = New System.Drawing.Point(10, 54)
        Me.ProgressBar6.Name = "ProgressBar6"
        Me.ProgressBar6.Size = New System.Drawing.Size(434, 16)
        Me.ProgressBar6.TabIndex = 1
        '
        'lblFolderName6
        '
        Me.lblFolderName6.Location = New System.Drawing.Point(8, 30)
        Me.lblFolderName6.Name = "lblFolderName6"
        Me.lblFolderName6.Size = New System.Drawing.Size(262, 20)
        Me.lblFolderName6.TabIndex = 0
        Me.lblFolderName6.Text = "Progress"
        Me.lblFolderName6.UseMnemonic = True
        '
        'frmHandlingDuplicates6
        '
        Me.frmHandlingDuplicates6.Controls.Add(Me.txtMoveTo6)
        Me.frmHandlingDuplicates6.Controls.Add(Me.cmdMoveTo6)
        Me.frmHandlingDuplicates6.Controls.Add(Me.optMove6)
        Me.frmHandlingDuplicates6.Controls.Add(Me.optDelete6)
        Me.frmHandlingDuplicates6.Location = New System.Drawing.Point(8, 168)
        Me.frmHandlingDuplicates6.Name = "frmHandlingDuplicates6"
        Me.frmHandlingDuplicates6.Size = New System.Drawing.Size(450, 65)
        Me.frmHandlingDuplicates6.TabIndex = 10
        Me.frmHandlingDuplicates6.TabStop = False
        Me.frmHandlingDuplicates6.Text = "Handling Duplicates"
        '
        'txtMoveTo6
        '
        Me.txtMoveTo6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtMoveTo6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMoveTo6.Location = New System.Drawing.Point(158, 38)
        Me.txtMoveTo6.Name = "txtMoveTo6"
        Me.txtMoveTo6.Size = New System.Drawing.Size(168, 18)
        Me.txtMoveTo6.TabIndex = 3
        Me.txtMoveTo6.Tag = Nothing
        Me.txtMoveTo6.TextDetached = True
        Me.txtMoveTo6.VisualStyle = C1.Win.C1Input.VisualStyle.Office2010
        Me.txtMoveTo6.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'cmdMoveTo6
        '
        Me.cmdMoveTo6.Location = New System.Drawing.Point(334, 36)
        Me.cmdMoveTo6.Name = "cmdMoveTo6"
        Me.cmdMoveTo6.Size = New System.Drawing.Size(110, 22)
        Me.cmdMoveTo6.TabIndex = 2
        Me.cmdMoveTo6.Text = "Choose Folder..."
        Me.cmdMoveTo6.UseVisualStyleBackColor = True
        Me.cmdMoveTo6.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'optMove6
        '
        Me.optMove6.AutoSize = True
        Me.optMove6.Location = New System.Drawing.Point(22, 38)
        Me.optMove6.Name = "optMove6"
        Me.optMove6.Size = New System.Drawing.Size(136, 17)
        Me.optMove6.TabIndex = 1
        Me.optMove6.TabStop = True
        Me.optMove6.Text = "Move the duplicates to:"
        Me.optMove6.UseVisualStyleBackColor = True
        '
        'optDelete6
        '
        Me.optDelete6.AutoSize = True
        Me.optDelete6.Location = New System.Drawing.Point(22, 18)
        Me.optDelete6.Name = "optDelete6"
        Me.optDelete6.Size = New System.Drawing.Size(125, 17)
        Me.optDelete6.TabIndex = 0
        Me.optDelete6.TabStop = True
        Me.optDelete6.Text = "Delete the duplicates"
        Me.optDelete6.UseVisualStyleBackColor = True
        '
        'frmDataToCompare6
        '
        Me.frmDataToCompare6.Controls.Add(Me.chkJournalContactNames)
        Me.frmDataToCompare6.Controls.Add(Me.chkJournalEnd)
        Me.frmDataToCompare6.Controls.Add(Me.chkJournalStart)
        Me.frmDataToCompare6.Controls.Add(Me.chkJournalCategories)
        Me.frmDataToCompare6.Controls.Add(Me.chkJournalAttachmentsCount)
        Me.frmDataToCompare6.Controls.Add(Me.chkJournalBody)
        Me.frmDataToCompare6.Controls.Add(Me.chkJournalSubject)
        Me.frmDataToCompare6.Location = New System.Drawing.Point(9, 88)
        Me.frmDataToCompare6.Name = "frmDataToCompare6"
        Me.frmDataToCompare6.Size = New System.Drawing.Size(450, 80)
        Me.frmDataToCompare6.TabIndex = 9
        Me.frmDataToCompare6.TabStop = False
        Me.frmDataToCompare6.Text = "Data To Compare"
        '
        'chkJournalContactNames
        '
        Me.chkJournalContactNames.AutoSize = True
        Me.chkJournalContactNames.Location = New System.Drawing.Point(298, 16)
        Me.chkJournalContactNames.Name = "chkJournalContactNames"
        Me.chkJournalContactNames.Size = New System.Drawing.Size(99, 17)
        Me.chkJournalContactNames.TabIndex = 6
        Me.chkJournalContactNames.Text = "Contact Names"
        Me.chkJournalContactNames.UseVisualStyleBackColor = True
        '
        'chkJournalEnd
        '
        Me.chkJournalEnd.AutoSize = True
        Me.chkJournalEnd.Location = New System.Drawing.Point(164, 58)
        Me.chkJournalEnd.Name = "chkJournalEnd"
        Me.chkJournalEnd.Size = New System.Drawing.Size(45, 17)
        Me.chkJournalEnd.TabIndex = 5
        Me.chkJournalEnd.Text = "End"
        Me.chkJournalEnd.UseVisualStyleBackColor = True
        '
        'chkJournalStart
        '
        Me.chkJournalStart.AutoSize = True
        Me.chkJournalStart.Location = New System.Drawing.Point(164, 38)
        Me.chkJournalStart.Name = "chkJournalStart"
        Me.chkJournalStart.Size = New System.Drawing.Size(48, 17)
        Me.chkJournalStart.TabIndex = 4
        Me.chkJournalStart.Text = "Start"
        Me.chkJournalStart.UseVisualStyleBackColor = True
        '
        'chkJournalCategories
        '
        Me.chkJournalCategories.AutoSize = True
        Me.chkJournalCategories.Location = New System.Drawing.Point(164, 18)
        Me.chkJournalCategories.Name = "chkJournalCategories"
        Me.chkJournalCategories.Size = New System.Drawing.Size(76, 17)
        Me.chkJournalCategories.TabIndex = 3
        Me.chkJournalCategories.Text = "Categories"
        Me.chkJournalCategories.UseVisualStyleBackColor = True
        '
        'chkJournalAttachmentsCount
        '
        Me.chkJournalAttachmentsCount.AutoSize = True
        Me.chkJournalAttachmentsCount.Location = New System.Drawing.Point(12, 58)
        Me.chkJournalAttachmentsCount.Name = "chkJournalAttachmentsCount"
        Me.chkJournalAttachmentsCount.Size = New System.Drawing.Size(116, 17)
        Me.chkJournalAttachmentsCount.TabIndex = 2
        Me.chkJournalAttachmentsCount.Text = "Attachments Count"
        Me.chkJournalAttachmentsCount.UseVisualStyleBackColor = True
        '
        'chkJournalBody
        '
        Me.chkJournalBody.AutoSize = True
        Me.chkJournalBody.Location = New System.Drawing.Point(12, 38)
        Me.chkJournalBody.Name = "chkJournalBody"
        Me.chkJournalBody.Size = New System.Drawing.Size(50, 17)
        Me.chkJournalBody.TabIndex = 1
        Me.chkJournalBody.Text = "Body"
        Me.chkJournalBody.UseVisualStyleBackColor = True
        '
        'chkJournalSubject
        '
        Me.chkJournalSubject.AutoSize = True
        Me.chkJournalSubject.Location = New System.Drawing.Point(12, 18)
        Me.chkJournalSubject.Name = "chkJournalSubject"
        Me.chkJournalSubject.Size = New System.Drawing.Size(62, 17)
        Me.chkJournalSubject.TabIndex = 0
        Me.chkJournalSubject.Text = "Subject"
        Me.chkJournalSubject.UseVisualStyleBackColor = True
        '
        'frmWhereToScan6
        '
        Me.frmWhereToScan6.Controls.Add(Me.lstFolderName6)
        Me.frmWhereToScan6.Controls.Add(Me.cmdChooseMulti6)
        Me.frmWhereToScan6.Controls.Add(Me.cmdChooseFolder6)
        Me.frmWhereToScan6.Location = New System.Drawing.Point(8, 8)
        Me.frmWhereToScan6.Name = "frmWhereToScan6"
        Me.frmWhereToScan6.Size = New System.Drawing.Size(450, 79)
        Me.frmWhereToScan6.TabIndex = 8
        Me.frmWhereToScan6.TabStop = False
        Me.frmWhereToScan6.Text = "Where To Scan"
        '
        'lstFolderName6
        '
        Me.lstFolderName6.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.lstFolderName6.Caption = ""
        Me.lstFolderName6.ColumnHeaders = False
        Me.lstFolderName6.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.lstFolderName6.DeadAreaBackColor = System.Drawing.SystemColors.ControlDark
        Me.lstFolderName6.ExtendRightColumn = True
        Me.lstFolderName6.Images.Add(CType(resources.GetObject("lstFolderName6.Images"), System.Drawing.Image))
        Me.lstFolderName6.Location = New System.Drawing.Point(8, 16)
        Me.lstFolderName6.MatchEntryTimeout = CType(2000, Long)
        Me.lstFolderName6.Name = "lstFolderName6"
        '
        '
        '
        Me.lstFolderName6.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.lstFolderName6.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.lstFolderName6.PreviewInfo.ZoomFactor = 75.0R
        Me.lstFolderName6.PrintInfo.PageSettings = CType(resources.GetObject("lstFolderName6.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.lstFolderName6.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.lstFolderName6.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.lstFolderName6.ShowHeaderCheckBox = False
        Me.lstFolderName6.Size = New System.Drawing.Size(298, 56)
        Me.lstFolderName6.TabIndex = 8
        Me.lstFolderName6.Text = "C1List2"
        '
        '
        '
        Me.lstFolderName6.PropBag = resources.GetString("lstFolderName6.PropBag")
        '
        'cmdChooseMulti6
        '
        Me.cmdChooseMulti6.Location = New System.Drawing.Point(314, 44)
        Me.cmdChooseMulti6.Name = "cmdChooseMulti6"
        Me.cmdChooseMulti6.Size = New System.Drawing.Size(129, 22)
        Me.cmdChooseMulti6.TabIndex = 7
        Me.cmdChooseMulti6.Text = "Choose Multi Folder..."
        Me.cmdChooseMulti6.UseVisualStyleBackColor = True
        Me.cmdChooseMulti6.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'cmdChooseFolder6
        '
        Me.cmdChooseFolder6.Location = New System.Drawing.Point(314, 16)
        Me.cmdChooseFolder6.Name = "cmdChooseFolder6"
        Me.cmdChooseFolder6.Size = New System.Drawing.Size(129, 22)
        Me.cmdChooseFolder6.TabIndex = 6
        Me.cmdChooseFolder6.Text = "Choose Folder..."
        Me.cmdChooseFolder6.UseVisualStyleBackColor = True
        Me.cmdChooseFolder6.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'C1DockingTabPage7
        '
        Me.C1DockingTabPage7.Controls.Add(Me.frmGoAndProgress7)
        Me.C1DockingTabPage7.Controls.Add(Me.frmHandlingDuplicates7)
        Me.C1DockingTabPage7.Controls.Add(Me.frmDataToCompare7)
        Me.C1DockingTabPage7.Controls.Add(Me.frmWhereToScan7)
        Me.C1DockingTabPage7.Location = New System.Drawing.Point(1, 45)
        Me.C1DockingTabPage7.Name = "C1DockingTabPage7"
        Me.C1DockingTabPage7.Size = New System.Drawing.Size(478, 354)
        Me.C1DockingTabPage7.TabIndex = 6
        Me.C1DockingTabPage7.Text = "&Posts"
        '
        'frmGoAndProgress7
        '
        Me.frmGoAndProgress7.Controls.Add(Me.cmdDelete7)
        Me.frmGoAndProgress7.Controls.Add(Me.ProgressBar7)
        Me.frmGoAndProgress7.Controls.Add(Me.lblFolderName7)
        Me.frmGoAndProgress7.Location = New System.Drawing.Point(8, 233)
        Me.frmGoAndProgress7.Name = "frmGoAndProgress7"
        Me.frmGoAndProgress7.Size = New System.Drawing.Size(450, 78)
        Me.frmGoAndProgress7.TabIndex = 11
        Me.frmGoAndProgress7.TabStop = False
        Me.frmGoAndProgress7.Text = "Remove Duplicates"
        '
        'cmdDelete7
        '
        Me.cmdDelete7.Image = Global.DupElimProp.My.Resources.Resources.DuplicatePosts
        Me.cmdDelete7.Location = New System.Drawing.Point(314, 20)
        Me.cmdDelete7.Name = "cmdDelete7"
        Me.cmdDelete7.Size = New System.Drawing.Size(129, 24)
        Me.cmdDelete7.TabIndex = 2
        Me.cmdDelete7.Text = "Remove Now..."
        Me.cmdDelete7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDelete7.UseVisualStyleBackColor = True
        Me.cmdDelete7.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'ProgressBar7
        '
        Me.ProgressBar7.Location = New System.Drawing.Point(10, 54)
        Me.ProgressBar7.Name = "ProgressBar7"
        Me.ProgressBar7.Size = New System.Drawing.Size(434, 16)
        Me.ProgressBar7.TabIndex = 1
        '
        'lblFolderName7
        '
        Me.lblFolderName7.Location = New System.Drawing.Point(8, 30)
        Me.lblFolderName7.Name = "lblFolderName7"
        Me.lblFolderName7.Size = New System.Drawing.Size(262, 20)
        Me.lblFolderName7.TabIndex = 0
        Me.lblFolderName7.Text = "Progress"
        Me.lblFolderName7.UseMnemonic = True
        '
        'frmHandlingDuplicates7
        '
        Me.frmHandlingDuplicates7.Controls.Add(Me.txtMoveTo7)
        Me.frmHandlingDuplicates7.Controls.Add(Me.cmdMoveTo7)
        Me.frmHandlingDuplicates7.Controls.Add(Me.optMove7)
        Me.frmHandlingDuplicates7.Controls.Add(Me.optDelete7)
        Me.frmHandlingDuplicates7.Location = New System.Drawing.Point(8, 168)
        Me.frmHandlingDuplicates7.Name = "frmHandlingDuplicates7"
        Me.frmHandlingDuplicates7.Size = New System.Drawing.Size(450, 65)
        Me.frmHandlingDuplicates7.TabIndex = 10
        Me.frmHandlingDuplicates7.TabStop = False
        Me.frmHandlingDuplicates7.Text = "Handling Duplicates"
        '
        'txtMoveTo7
        '
        Me.txtMoveTo7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtMoveTo7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMoveTo7.Location = New System.Drawing.Point(158, 38)
        Me.txtMoveTo7.Name = "txtMoveTo7"
        Me.txtMoveTo7.Size = New System.Drawing.Size(168, 18)
        Me.txtMoveTo7.TabIndex = 3
        Me.txtMoveTo7.Tag = Nothing
        Me.txtMoveTo7.TextDetached = True
        Me.txtMoveTo7.VisualStyle = C1.Win.C1Input.VisualStyle.Office2010
        Me.txtMoveTo7.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'cmdMoveTo7
        '
        Me.cmdMoveTo7.Location = New System.Drawing.Point(334, 36)
        Me.cmdMoveTo7.Name = "cmdMoveTo7"
        Me.cmdMoveTo7.Size = New System.Drawing.Size(110, 22)
        Me.cmdMoveTo7.TabIndex = 2
        Me.cmdMoveTo7.Text = "Choose Folder..."
        Me.cmdMoveTo7.UseVisualStyleBackColor = True
        Me.cmdMoveTo7.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'optMove7
        '
        Me.optMove7.AutoSize = True
        Me.optMove7.Location = New System.Drawing.Point(22, 38)
        Me.optMove7.Name = "optMove7"
        Me.optMove7.Size = New System.Drawing.Size(136, 17)
        Me.optMove7.TabIndex = 1
        Me.optMove7.TabStop = True
        Me.optMove7.Text = "Move the duplicates to:"
        Me.optMove7.UseVisualStyleBackColor = True
        '
        'optDelete7
        '
        Me.optDelete7.AutoSize = True
        Me.optDelete7.Location = New System.Drawing.Point(22, 18)
        Me.optDelete7.Name = "optDelete7"
        Me.optDelete7.Size = New System.Drawing.Size(125, 17)
        Me.optDelete7.TabIndex = 0
        Me.optDelete7.TabStop = True
        Me.optDelete7.Text = "Delete the duplicates"
        Me.optDelete7.UseVisualStyleBackColor = True
        '
        'frmDataToCompare7
        '
        Me.frmDataToCompare7.Controls.Add(Me.chkPostSentTime)
        Me.frmDataToCompare7.Controls.Add(Me.chkPostReceivedTime)
        Me.frmDataToCompare7.Controls.Add(Me.chkPostImportance)
        Me.frmDataToCompare7.Controls.Add(Me.chkPostSenderName)
        Me.frmDataToCompare7.Controls.Add(Me.chkPostAttachmentsCount)
        Me.frmDataToCompare7.Controls.Add(Me.chkPostBody)
        Me.frmDataToCompare7.Controls.Add(Me.chkPostSubject)
        Me.frmDataToCompare7.Location = New System.Drawing.Point(9, 88)
        Me.frmDataToCompare7.Name = "frmDataToCompare7"
        Me.frmDataToCompare7.Size = New System.Drawing.Size(450, 80)
        Me.frmDataToCompare7.TabIndex = 9
        Me.frmDataToCompare7.TabStop = False
        Me.frmDataToCompare7.Text = "Data To Compare"
        '
        'chkPostSentTime
        '
        Me.chkPostSentTime.AutoSize = True
        Me.chkPostSentTime.Location = New System.Drawing.Point(298, 38)
        Me.chkPostSentTime.Name = "chkPostSentTime"
        Me.chkPostSentTime.Size = New System.Drawing.Size(74, 17)
        Me.chkPostSentTime.TabIndex = 6
        Me.chkPostSentTime.Text = "Sent Time"
        Me.chkPostSentTime.UseVisualStyleBackColor = True
        '
        'chkPostReceivedTime
        '
        Me.chkPostReceivedTime.AutoSize = True
        Me.chkPostReceivedTime.Location = New System.Drawing.Point(298, 18)
        Me.chkPostReceivedTime.Name = "chkPostReceivedTime"
        Me.chkPostReceivedTime.Size = New System.Drawing.Size(98, 17)
        Me.chkPostReceivedTime.TabIndex = 5
        Me.chkPostReceivedTime.Text = "Received Time"
        Me.chkPostReceivedTime.UseVisualStyleBackColor = True
        '
        'chkPostImportance
        '
        Me.chkPostImportance.AutoSize = True
        Me.chkPostImportance.Location = New System.Drawing.Point(170, 38)
        Me.chkPostImportance.Name = "chkPostImportance"
        Me.chkPostImportance.Size = New System.Drawing.Size(79, 17)
        Me.chkPostImportance.TabIndex = 4
        Me.chkPostImportance.Text = "Importance"
        Me.chkPostImportance.UseVisualStyleBackColor = True
        '
        'chkPostSenderName
        '
        Me.chkPostSenderName.AutoSize = True
        Me.chkPostSenderName.Location = New System.Drawing.Point(170, 18)
        Me.chkPostSenderName.Name = "chkPostSenderName"
        Me.chkPostSenderName.Size = New System.Drawing.Size(91, 17)
        Me.chkPostSenderName.TabIndex = 3
        Me.chkPostSenderName.Text = "Sender Name"
        Me.chkPostSenderName.UseVisualStyleBackColor = True
        '
        'chkPostAttachmentsCount
        '
        Me.chkPostAttachmentsCount.AutoSize = True
        Me.chkPostAttachmentsCount.Location = New System.Drawing.Point(12, 58)
        Me.chkPostAttachmentsCount.Name = "chkPostAttachmentsCount"
        Me.chkPostAttachmentsCount.Size = New System.Drawing.Size(111, 17)
        Me.chkPostAttachmentsCount.TabIndex = 2
        Me.chkPostAttachmentsCount.Text = "Attachment Count"
        Me.chkPostAttachmentsCount.UseVisualStyleBackColor = True
        '
        'chkPostBody
        '
        Me.chkPostBody.AutoSize = True
        Me.chkPostBody.Location = New System.Drawing.Point(12, 38)
        Me.chkPostBody.Name = "chkPostBody"
        Me.chkPostBody.Size = New System.Drawing.Size(50, 17)
        Me.chkPostBody.TabIndex = 1
        Me.chkPostBody.Text = "Body"
        Me.chkPostBody.UseVisualStyleBackColor = True
        '
        'chkPostSubject
        '
        Me.chkPostSubject.AutoSize = True
        Me.chkPostSubject.Location = New System.Drawing.Point(12, 18)
        Me.chkPostSubject.Name = "chkPostSubject"
        Me.chkPostSubject.Size = New System.Drawing.Size(62, 17)
        Me.chkPostSubject.TabIndex = 0
        Me.chkPostSubject.Text = "Subject"
        Me.chkPostSubject.UseVisualStyleBackColor = True
        '
        'frmWhereToScan7
        '
        Me.frmWhereToScan7.Controls.Add(Me.lstFolderName7)
        Me.frmWhereToScan7.Controls.Add(Me.cmdChooseMulti7)
        Me.frmWhereToScan7.Controls.Add(Me.cmdChooseFolder7)
        Me.frmWhereToScan7.Location = New System.Drawing.Point(8, 8)
        Me.frmWhereToScan7.Name = "frmWhereToScan7"
        Me.frmWhereToScan7.Size = New System.Drawing.Size(450, 79)
        Me.frmWhereToScan7.TabIndex = 8
        Me.frmWhereToScan7.TabStop = False
        Me.frmWhereToScan7.Text = "Where To Scan"
        '
        'lstFolderName7
        '
        Me.lstFolderName7.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.lstFolderName7.Caption = ""
        Me.lstFolderName7.ColumnHeaders = False
        Me.lstFolderName7.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.lstFolderName7.DeadAreaBackColor = System.Drawing.SystemColors.ControlDark
        Me.lstFolderName7.ExtendRightColumn = True
        Me.lstFolderName7.Images.Add(CType(resources.GetObject("lstFolderName7.Images"), System.Drawing.Image))
        Me.lstFolderName7.Location = New System.Drawing.Point(8, 16)
        Me.lstFolderName7.MatchEntryTimeout = CType(2000, Long)
        Me.lstFolderName7.Name = "lstFolderName7"
        '
        '
        '
        Me.lstFolderName7.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.lstFolderName7.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.lstFolderName7.PreviewInfo.ZoomFactor = 75.0R
        Me.lstFolderName7.PrintInfo.PageSettings = CType(resources.GetObject("lstFolderName7.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.lstFolderName7.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.lstFolderName7.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.lstFolderName7.ShowHeaderCheckBox = False
        Me.lstFolderName7.Size = New System.Drawing.Size(298, 56)
        Me.lstFolderName7.TabIndex = 8
        Me.lstFolderName7.Text = "C1List2"
        Me.lstFolderName7.VisualStyle = C1.Win.C1List.VisualStyle.Office2010
        '
        '
        '
        Me.lstFolderName7.PropBag = resources.GetString("lstFolderName7.PropBag")
        '
        'cmdChooseMulti7
        '
        Me.cmdChooseMulti7.Location = New System.Drawing.Point(314, 44)
        Me.cmdChooseMulti7.Name = "cmdChooseMulti7"
        Me.cmdChooseMulti7.Size = New System.Drawing.Size(129, 22)
        Me.cmdChooseMulti7.TabIndex = 7
        Me.cmdChooseMulti7.Text = "Choose Multi Folder..."
        Me.cmdChooseMulti7.UseVisualStyleBackColor = True
        Me.cmdChooseMulti7.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'cmdChooseFolder7
        '
        Me.cmdChooseFolder7.Location = New System.Drawing.Point(314, 16)
        Me.cmdChooseFolder7.Name = "cmdChooseFolder7"
        Me.cmdChooseFolder7.Size = New System.Drawing.Size(129, 22)
        Me.cmdChooseFolder7.TabIndex = 6
        Me.cmdChooseFolder7.Text = "Choose Folder..."
        Me.cmdChooseFolder7.UseVisualStyleBackColor = True
        Me.cmdChooseFolder7.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'C1DockingTabPage8
        '
        Me.C1DockingTabPage8.Controls.Add(Me.frmAcrossDuplicates)
        Me.C1DockingTabPage8.Controls.Add(Me.frmGoAndProgress8)
        Me.C1DockingTabPage8.Controls.Add(Me.frmHandlingDuplicates8)
        Me.C1DockingTabPage8.Controls.Add(Me.frmDataToCompare8)
        Me.C1DockingTabPage8.Controls.Add(Me.frmWhereToScan8)
        Me.C1DockingTabPage8.Location = New System.Drawing.Point(1, 45)
        Me.C1DockingTabPage8.Name = "C1DockingTabPage8"
        Me.C1DockingTabPage8.Size = New System.Drawing.Size(478, 354)
        Me.C1DockingTabPage8.TabIndex = 7
        Me.C1DockingTabPage8.Text = "Emails Across &Folders"
        '
        'frmAcrossDuplicates
        '
        Me.frmAcrossDuplicates.Controls.Add(Me.lstAcrossFolderName)
        Me.frmAcrossDuplicates.Controls.Add(Me.cmdAcrossMultiFolders)
        Me.frmAcrossDuplicates.Controls.Add(Me.cmdAcrossDuplicateFolders)
        Me.frmAcrossDuplicates.Location = New System.Drawing.Point(234, 2)
        Me.frmAcrossDuplicates.Name = "frmAcrossDuplicates"
        Me.frmAcrossDuplicates.Size = New System.Drawing.Size(221, 87)
        Me.frmAcrossDuplicates.TabIndex = 12
        Me.frmAcrossDuplicates.TabStop = False
        Me.frmAcrossDuplicates.Text = "Duplicates"
        '
        'lstAcrossFolderName
        '
        Me.lstAcrossFolderName.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.lstAcrossFolderName.Caption = ""
        Me.lstAcrossFolderName.ColumnHeaders = False
        Me.lstAcrossFolderName.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.lstAcrossFolderName.DeadAreaBackColor = System.Drawing.SystemColors.ControlDark
        Me.lstAcrossFolderName.ExtendRightColumn = True
        Me.lstAcrossFolderName.Images.Add(CType(resources.GetObject("lstAcrossFolderName.Images"), System.Drawing.Image))
        Me.lstAcrossFolderName.Location = New System.Drawing.Point(4, 16)
        Me.lstAcrossFolderName.MatchEntryTimeout = CType(2000, Long)
        Me.lstAcrossFolderName.Name = "lstAcrossFolderName"
        '
        '
        '
        Me.lstAcrossFolderName.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.lstAcrossFolderName.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.lstAcrossFolderName.PreviewInfo.ZoomFactor = 75.0R
        Me.lstAcrossFolderName.PrintInfo.PageSettings = CType(resources.GetObject("lstAcrossFolderName.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.lstAcrossFolderName.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.lstAcrossFolderName.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.lstAcrossFolderName.ShowHeaderCheckBox = False
        Me.lstAcrossFolderName.Size = New System.Drawing.Size(212, 42)
        Me.lstAcrossFolderName.TabIndex = 8
        Me.lstAcrossFolderName.Text = "C1List2"
        '
        '
        '
        Me.lstAcrossFolderName.PropBag = resources.GetString("lstAcrossFolderName.PropBag")
        '
        'cmdAcrossMultiFolders
        '
        Me.cmdAcrossMultiFolders.Location = New System.Drawing.Point(106, 62)
        Me.cmdAcrossMultiFolders.Name = "cmdAcrossMultiFolders"
        Me.cmdAcrossMultiFolders.Size = New System.Drawing.Size(110, 18)
        Me.cmdAcrossMultiFolders.TabIndex = 7
        Me.cmdAcrossMultiFolders.Text = "Choose Multi Folder..."
        Me.cmdAcrossMultiFolders.UseVisualStyleBackColor = True
        Me.cmdAcrossMultiFolders.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'cmdAcrossDuplicateFolders
        '
        Me.cmdAcrossDuplicateFolders.Location = New System.Drawing.Point(4, 62)
        Me.cmdAcrossDuplicateFolders.Name = "cmdAcrossDuplicateFolders"
        Me.cmdAcrossDuplicateFolders.Size = New System.Drawing.Size(100, 18)
        Me.cmdAcrossDuplicateFolders.TabIndex = 6
        Me.cmdAcrossDuplicateFolders.Text = "Choose Folder..."
        Me.cmdAcrossDuplicateFolders.UseVisualStyleBackColor = True
        Me.cmdAcrossDuplicateFolders.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'frmGoAndProgress8
        '
        Me.frmGoAndProgress8.Controls.Add(Me.lblCompareAgainstFolderName)
        Me.frmGoAndProgress8.Controls.Add(Me.cmdDelete8)
        Me.frmGoAndProgress8.Controls.Add(Me.ProgressBar8)
        Me.frmGoAndProgress8.Controls.Add(Me.lblFolderName8)
        Me.frmGoAndProgress8.Location = New System.Drawing.Point(5, 233)
        Me.frmGoAndProgress8.Name = "frmGoAndProgress8"
        Me.frmGoAndProgress8.Size = New System.Drawing.Size(450, 78)
        Me.frmGoAndProgress8.TabIndex = 11
        Me.frmGoAndProgress8.TabStop = False
        Me.frmGoAndProgress8.Text = "Remove Duplicates"
        '
        'lblCompareAgainstFolderName
        '
        Me.lblCompareAgainstFolderName.Location = New System.Drawing.Point(8, 14)
        Me.lblCompareAgainstFolderName.Name = "lblCompareAgainstFolderName"
        Me.lblCompareAgainstFolderName.Size = New System.Drawing.Size(262, 20)
        Me.lblCompareAgainstFolderName.TabIndex = 3
        Me.lblCompareAgainstFolderName.Text = "Folder"
        Me.lblCompareAgainstFolderName.UseMnemonic = True
        '
        'cmdDelete8
        '
        Me.cmdDelete8.Image = Global.DupElimProp.My.Resources.Resources.DuplicateEmailFolders
        Me.cmdDelete8.Location = New System.Drawing.Point(314, 20)
        Me.cmdDelete8.Name = "cmdDelete8"
        Me.cmdDelete8.Size = New System.Drawing.Size(129, 24)
        Me.cmdDelete8.TabIndex = 2
        Me.cmdDelete8.Text = "Remove Now..."
        Me.cmdDelete8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDelete8.UseVisualStyleBackColor = True
        Me.cmdDelete8.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'ProgressBar8
        '
        Me.ProgressBar8.Location = New System.Drawing.Point(10, 54)
        Me.ProgressBar8.Name = "ProgressBar8"
        Me.ProgressBar8.Size = New System.Drawing.Size(434, 16)
        Me.ProgressBar8.TabIndex = 1
        '
        'lblFolderName8
        '
        Me.lblFolderName8.Location = New System.Drawing.Point(8, 30)
        Me.lblFolderName8.Name = "lblFolderName8"
        Me.lblFolderName8.Size = New System.Drawing.Size(262, 20)
        Me.lblFolderName8.TabIndex = 0
        Me.lblFolderName8.Text = "Progress"
        Me.lblFolderName8.UseMnemonic = True
        '
        'frmHandlingDuplicates8
        '
        Me.frmHandlingDuplicates8.Controls.Add(Me.txtMoveTo8)
        Me.frmHandlingDuplicates8.Controls.Add(Me.cmdMoveTo8)
        Me.frmHandlingDuplicates8.Controls.Add(Me.optMove8)
        Me.frmHandlingDuplicates8.Controls.Add(Me.optDelete8)
        Me.frmHandlingDuplicates8.Location = New System.Drawing.Point(5, 168)
        Me.frmHandlingDuplicates8.Name = "frmHandlingDuplicates8"
        Me.frmHandlingDuplicates8.Size = New System.Drawing.Size(450, 65)
        Me.frmHandlingDuplicates8.TabIndex = 10
        Me.frmHandlingDuplicates8.TabStop = False
        Me.frmHandlingDuplicates8.Text = "Handling Duplicates"
        '
        'txtMoveTo8
        '
        Me.txtMoveTo8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtMoveTo8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMoveTo8.Location = New System.Drawing.Point(158, 38)
        Me.txtMoveTo8.Name = "txtMoveTo8"
        Me.txtMoveTo8.Size = New System.Drawing.Size(168, 18)
        Me.txtMoveTo8.TabIndex = 3
        Me.txtMoveTo8.Tag = Nothing
        Me.txtMoveTo8.TextDetached = True
        Me.txtMoveTo8.VisualStyle = C1.Win.C1Input.VisualStyle.Office2010
        Me.txtMoveTo8.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'cmdMoveTo8
        '
        Me.cmdMoveTo8.Location = New System.Drawing.Point(334, 36)
        Me.cmdMoveTo8.Name = "cmdMoveTo8"
        Me.cmdMoveTo8.Size = New System.Drawing.Size(110, 22)
        Me.cmdMoveTo8.TabIndex = 2
        Me.cmdMoveTo8.Text = "Choose Folder..."
        Me.cmdMoveTo8.UseVisualStyleBackColor = True
        Me.cmdMoveTo8.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'optMove8
        '
        Me.optMove8.AutoSize = True
        Me.optMove8.Location = New System.Drawing.Point(22, 38)
        Me.optMove8.Name = "optMove8"
        Me.optMove8.Size = New System.Drawing.Size(136, 17)
        Me.optMove8.TabIndex = 1
        Me.optMove8.TabStop = True
        Me.optMove8.Text = "Move the duplicates to:"
        Me.optMove8.UseVisualStyleBackColor = True
        '
        'optDelete8
        '
        Me.optDelete8.AutoSize = True
        Me.optDelete8.Location = New System.Drawing.Point(22, 18)
        Me.optDelete8.Name = "optDelete8"
        Me.optDelete8.Size = New System.Drawing.Size(125, 17)
        Me.optDelete8.TabIndex = 0
        Me.optDelete8.TabStop = True
        Me.optDelete8.Text = "Delete the duplicates"
        Me.optDelete8.UseVisualStyleBackColor = True
        '
        'frmDataToCompare8
        '
        Me.frmDataToCompare8.Controls.Add(Me.chkAcrossSentTime)
        Me.frmDataToCompare8.Controls.Add(Me.chkAcrossReceivedTime)
        Me.frmDataToCompare8.Controls.Add(Me.chkAcrossImportance)
        Me.frmDataToCompare8.Controls.Add(Me.chkAcrossSenderName)
        Me.frmDataToCompare8.Controls.Add(Me.chkAcrossRecipientsName)
        Me.frmDataToCompare8.Controls.Add(Me.chkAcrossAttachmentsCount)
        Me.frmDataToCompare8.Controls.Add(Me.chkAcrossBody)
        Me.frmDataToCompare8.Controls.Add(Me.chkAcrossSubject)
        Me.frmDataToCompare8.Location = New System.Drawing.Point(6, 88)
        Me.frmDataToCompare8.Name = "frmDataToCompare8"
        Me.frmDataToCompare8.Size = New System.Drawing.Size(450, 80)
        Me.frmDataToCompare8.TabIndex = 9
        Me.frmDataToCompare8.TabStop = False
        Me.frmDataToCompare8.Text = "Data To Compare"
        '
        'chkAcrossSentTime
        '
        Me.chkAcrossSentTime.AutoSize = True
        Me.chkAcrossSentTime.Location = New System.Drawing.Point(305, 38)
        Me.chkAcrossSentTime.Name = "chkAcrossSentTime"
        Me.chkAcrossSentTime.Size = New System.Drawing.Size(74, 17)
        Me.chkAcrossSentTime.TabIndex = 15
        Me.chkAcrossSentTime.Text = "Sent Time"
        Me.chkAcrossSentTime.UseVisualStyleBackColor = True
        '
        'chkAcrossReceivedTime
        '
        Me.chkAcrossReceivedTime.AutoSize = True
        Me.chkAcrossReceivedTime.Location = New System.Drawing.Point(305, 18)
        Me.chkAcrossReceivedTime.Name = "chkAcrossReceivedTime"
        Me.chkAcrossReceivedTime.Size = New System.Drawing.Size(98, 17)
        Me.chkAcrossReceivedTime.TabIndex = 14
        Me.chkAcrossReceivedTime.Text = "Received Time"
        Me.chkAcrossReceivedTime.UseVisualStyleBackColor = True
        '
        'chkAcrossImportance
        '
        Me.chkAcrossImportance.AutoSize = True
        Me.chkAcrossImportance.Location = New System.Drawing.Point(169, 58)
        Me.chkAcrossImportance.Name = "chkAcrossImportance"
        Me.chkAcrossImportance.Size = New System.Drawing.Size(79, 17)
        Me.chkAcrossImportance.TabIndex = 13
        Me.chkAcrossImportance.Text = "Importance"
        Me.chkAcrossImportance.UseVisualStyleBackColor = True
        '
        'chkAcrossSenderName
        '
        Me.chkAcrossSenderName.AutoSize = True
        Me.chkAcrossSenderName.Location = New System.Drawing.Point(169, 38)
        Me.chkAcrossSenderName.Name = "chkAcrossSenderName"
        Me.chkAcrossSenderName.Size = New System.Drawing.Size(91, 17)
        Me.chkAcrossSenderName.TabIndex = 12
        Me.chkAcrossSenderName.Text = "Sender Name"
        Me.chkAcrossSenderName.UseVisualStyleBackColor = True
        '
        'chkAcrossRecipientsName
        '
        Me.chkAcrossRecipientsName.AutoSize = True
        Me.chkAcrossRecipientsName.Location = New System.Drawing.Point(169, 18)
        Me.chkAcrossRecipientsName.Name = "chkAcrossRecipientsName"
        Me.chkAcrossRecipientsName.Size = New System.Drawing.Size(107, 17)
        Me.chkAcrossRecipientsName.TabIndex = 11
        Me.chkAcrossRecipientsName.Text = "Recipients Name"
        Me.chkAcrossRecipientsName.UseVisualStyleBackColor = True
        '
        'chkAcrossAttachmentsCount
        '
        Me.chkAcrossAttachmentsCount.AutoSize = True
        Me.chkAcrossAttachmentsCount.Location = New System.Drawing.Point(11, 58)
        Me.chkAcrossAttachmentsCount.Name = "chkAcrossAttachmentsCount"
        Me.chkAcrossAttachmentsCount.Size = New System.Drawing.Size(116, 17)
        Me.chkAcrossAttachmentsCount.TabIndex = 10
        Me.chkAcrossAttachmentsCount.Text = "Attachments Count"
        Me.chkAcrossAttachmentsCount.UseVisualStyleBackColor = True
        '
        'chkAcrossBody
        '
        Me.chkAcrossBody.AutoSize = True
        Me.chkAcrossBody.Location = New System.Drawing.Point(11, 38)
        Me.chkAcrossBody.Name = "chkAcrossBody"
        Me.chkAcrossBody.Size = New System.Drawing.Size(50, 17)
        Me.chkAcrossBody.TabIndex = 9
        Me.chkAcrossBody.Text = "Body"
        Me.chkAcrossBody.UseVisualStyleBackColor = True
        '
        'chkAcrossSubject
        '
        Me.chkAcrossSubject.AutoSize = True
        Me.chkAcrossSubject.Location = New System.Drawing.Point(11, 18)
        Me.chkAcrossSubject.Name = "chkAcrossSubject"
        Me.chkAcrossSubject.Size = New System.Drawing.Size(62, 17)
        Me.chkAcrossSubject.TabIndex = 8
        Me.chkAcrossSubject.Text = "Subject"
        Me.chkAcrossSubject.UseVisualStyleBackColor = True
        '
        'frmWhereToScan8
        '
        Me.frmWhereToScan8.Controls.Add(Me.lstFolderName8)
        Me.frmWhereToScan8.Controls.Add(Me.cmdChooseMulti8)
        Me.frmWhereToScan8.Controls.Add(Me.cmdChooseFolder8)
        Me.frmWhereToScan8.Location = New System.Drawing.Point(5, 1)
        Me.frmWhereToScan8.Name = "frmWhereToScan8"
        Me.frmWhereToScan8.Size = New System.Drawing.Size(221, 87)
        Me.frmWhereToScan8.TabIndex = 8
        Me.frmWhereToScan8.TabStop = False
        Me.frmWhereToScan8.Text = "Originals"
        '
        'lstFolderName8
        '
        Me.lstFolderName8.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.lstFolderName8.Caption = ""
        Me.lstFolderName8.ColumnHeaders = False
        Me.lstFolderName8.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.lstFolderName8.DeadAreaBackColor = System.Drawing.SystemColors.ControlDark
        Me.lstFolderName8.ExtendRightColumn = True
        Me.lstFolderName8.Images.Add(CType(resources.GetObject("lstFolderName8.Images"), System.Drawing.Image))
        Me.lstFolderName8.Location = New System.Drawing.Point(4, 16)
        Me.lstFolderName8.MatchEntryTimeout = CType(2000, Long)
        Me.lstFolderName8.Name = "lstFolderName8"
        '
        '
        '
        Me.lstFolderName8.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.lstFolderName8.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.lstFolderName8.PreviewInfo.ZoomFactor = 75.0R
        Me.lstFolderName8.PrintInfo.PageSettings = CType(resources.GetObject("lstFolderName8.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.lstFolderName8.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.lstFolderName8.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.lstFolderName8.ShowHeaderCheckBox = False
        Me.lstFolderName8.Size = New System.Drawing.Size(212, 42)
        Me.lstFolderName8.TabIndex = 8
        Me.lstFolderName8.Text = "C1List2"
        Me.lstFolderName8.VisualStyle = C1.Win.C1List.VisualStyle.Office2010
        '
        '
        '
        Me.lstFolderName8.PropBag = resources.GetString("lstFolderName8.PropBag")
        '
        'cmdChooseMulti8
        '
        Me.cmdChooseMulti8.Location = New System.Drawing.Point(106, 62)
        Me.cmdChooseMulti8.Name = "cmdChooseMulti8"
        Me.cmdChooseMulti8.Size = New System.Drawing.Size(110, 18)
        Me.cmdChooseMulti8.TabIndex = 7
        Me.cmdChooseMulti8.Text = "Choose Multi Folder..."
        Me.cmdChooseMulti8.UseVisualStyleBackColor = True
        Me.cmdChooseMulti8.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'cmdChooseFolder8
        '
        Me.cmdChooseFolder8.Location = New System.Drawing.Point(4, 62)
        Me.cmdChooseFolder8.Name = "cmdChooseFolder8"
        Me.cmdChooseFolder8.Size = New System.Drawing.Size(100, 18)
        Me.cmdChooseFolder8.TabIndex = 6
        Me.cmdChooseFolder8.Text = "Choose Folder..."
        Me.cmdChooseFolder8.UseVisualStyleBackColor = True
        Me.cmdChooseFolder8.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'C1DockingTabPage9
        '
        Me.C1DockingTabPage9.Controls.Add(Me.frmAdvancedSettingsEx)
        Me.C1DockingTabPage9.Location = New System.Drawing.Point(1, 45)
        Me.C1DockingTabPage9.Name = "C1DockingTabPage9"
        Me.C1DockingTabPage9.Size = New System.Drawing.Size(478, 354)
        Me.C1DockingTabPage9.TabIndex = 8
        Me.C1DockingTabPage9.Text = "A&dvanced"
        '
        'frmAdvancedSettingsEx
        '
        Me.frmAdvancedSettingsEx.Controls.Add(Me.lblCompareWithinSeconds2)
        Me.frmAdvancedSettingsEx.Controls.Add(Me.lblCompareWithinSeconds1)
        Me.frmAdvancedSettingsEx.Controls.Add(Me.lblMaxDuplicates)
        Me.frmAdvancedSettingsEx.Controls.Add(Me.txtCompareWithinSeconds)
        Me.frmAdvancedSettingsEx.Controls.Add(Me.txtMaxDuplicatesEx)
        Me.frmAdvancedSettingsEx.Location = New System.Drawing.Point(14, 16)
        Me.frmAdvancedSettingsEx.Name = "frmAdvancedSettingsEx"
        Me.frmAdvancedSettingsEx.Size = New System.Drawing.Size(438, 74)
        Me.frmAdvancedSettingsEx.TabIndex = 0
        Me.frmAdvancedSettingsEx.TabStop = False
        Me.frmAdvancedSettingsEx.Text = "Advanced Settings"
        '
        'lblCompareWithinSeconds2
        '
        Me.lblCompareWithinSeconds2.AutoSize = True
        Me.lblCompareWithinSeconds2.Location = New System.Drawing.Point(179, 50)
        Me.lblCompareWithinSeconds2.Name = "lblCompareWithinSeconds2"
        Me.lblCompareWithinSeconds2.Size = New System.Drawing.Size(142, 13)
        Me.lblCompareWithinSeconds2.TabIndex = 4
        Me.lblCompareWithinSeconds2.Text = "seconds to be the same time"
        '
        'lblCompareWithinSeconds1
        '
        Me.lblCompareWithinSeconds1.AutoSize = True
        Me.lblCompareWithinSeconds1.Location = New System.Drawing.Point(20, 50)
        Me.lblCompareWithinSeconds1.Name = "lblCompareWithinSeconds1"
        Me.lblCompareWithinSeconds1.Size = New System.Drawing.Size(105, 13)
        Me.lblCompareWithinSeconds1.TabIndex = 3
        Me.lblCompareWithinSeconds1.Text = "Consider times within"
        '
        'lblMaxDuplicates
        '
        Me.lblMaxDuplicates.AutoSize = True
        Me.lblMaxDuplicates.Location = New System.Drawing.Point(20, 20)
        Me.lblMaxDuplicates.Name = "lblMaxDuplicates"
        Me.lblMaxDuplicates.Size = New System.Drawing.Size(105, 13)
        Me.lblMaxDuplicates.TabIndex = 2
        Me.lblMaxDuplicates.Text = "Maximum duplicates:"
        '
        'txtCompareWithinSeconds
        '
        Me.txtCompareWithinSeconds.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtCompareWithinSeconds.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompareWithinSeconds.Location = New System.Drawing.Point(135, 48)
        Me.txtCompareWithinSeconds.Name = "txtCompareWithinSeconds"
        Me.txtCompareWithinSeconds.Size = New System.Drawing.Size(42, 18)
        Me.txtCompareWithinSeconds.TabIndex = 1
        Me.txtCompareWithinSeconds.Tag = Nothing
        Me.txtCompareWithinSeconds.TextDetached = True
        Me.txtCompareWithinSeconds.VisualStyle = C1.Win.C1Input.VisualStyle.Office2010
        Me.txtCompareWithinSeconds.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'txtMaxDuplicatesEx
        '
        Me.txtMaxDuplicatesEx.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtMaxDuplicatesEx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaxDuplicatesEx.Location = New System.Drawing.Point(134, 19)
        Me.txtMaxDuplicatesEx.Name = "txtMaxDuplicatesEx"
        Me.txtMaxDuplicatesEx.Size = New System.Drawing.Size(64, 18)
        Me.txtMaxDuplicatesEx.TabIndex = 0
        Me.txtMaxDuplicatesEx.Tag = Nothing
        Me.txtMaxDuplicatesEx.TextDetached = True
        Me.txtMaxDuplicatesEx.VisualStyle = C1.Win.C1Input.VisualStyle.Office2010
        Me.txtMaxDuplicatesEx.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010
        '
        'UC1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Controls.Add(Me.vsIndexTab1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "UC1"
        Me.Size = New System.Drawing.Size(480, 400)
        CType(Me.vsIndexTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.vsIndexTab1.ResumeLayout(False)
        Me.C1DockingTabPage1.ResumeLayout(False)
        Me.frmGoAndProgress1.ResumeLayout(False)
        Me.frmHandlingDuplicates1.ResumeLayout(False)
        Me.frmHandlingDuplicates1.PerformLayout()
        CType(Me.txtMoveTo1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmDataToCompare1.ResumeLayout(False)
        Me.frmDataToCompare1.PerformLayout()
        Me.frmWhereToScan1.ResumeLayout(False)
        CType(Me.lstFolderName1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage2.ResumeLayout(False)
        Me.frmGoAndProgress2.ResumeLayout(False)
        Me.frmHandlingDuplicates2.ResumeLayout(False)
        Me.frmHandlingDuplicates2.PerformLayout()
        CType(Me.txtMoveTo2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmDataToCompare2.ResumeLayout(False)
        Me.frmDataToCompare2.PerformLayout()
        Me.frmWhereToScan2.ResumeLayout(False)
        CType(Me.lstFolderName2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage3.ResumeLayout(False)
        Me.frmGoAndProgress3.ResumeLayout(False)
        Me.frmHandlingDuplicates3.ResumeLayout(False)
        Me.frmHandlingDuplicates3.PerformLayout()
        CType(Me.txtMoveTo3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmDataToCompare3.ResumeLayout(False)
        Me.frmDataToCompare3.PerformLayout()
        Me.frmWhereToScan3.ResumeLayout(False)
        CType(Me.lstFolderName3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage4.ResumeLayout(False)
        Me.frmGoAndProgress4.ResumeLayout(False)
        Me.frmHandlingDuplicates4.ResumeLayout(False)
        Me.frmHandlingDuplicates4.PerformLayout()
        CType(Me.txtMoveTo4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmDataToCompare4.ResumeLayout(False)
        Me.frmDataToCompare4.PerformLayout()
        Me.frmWhereToScan4.ResumeLayout(False)
        CType(Me.lstFolderName4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage5.ResumeLayout(False)
        Me.frmGoAndProgress5.ResumeLayout(False)
        Me.frmHandlingDuplicates5.ResumeLayout(False)
        Me.frmHandlingDuplicates5.PerformLayout()
        CType(Me.txtMoveTo5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmDataToCompare5.ResumeLayout(False)
        Me.frmDataToCompare5.PerformLayout()
        Me.frmWhereToScan5.ResumeLayout(False)
        CType(Me.lstFolderName5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage6.ResumeLayout(False)
        Me.frmGoAndProgress6.ResumeLayout(False)
        Me.frmHandlingDuplicates6.ResumeLayout(False)
        Me.frmHandlingDuplicates6.PerformLayout()
        CType(Me.txtMoveTo6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmDataToCompare6.ResumeLayout(False)
        Me.frmDataToCompare6.PerformLayout()
        Me.frmWhereToScan6.ResumeLayout(False)
        CType(Me.lstFolderName6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage7.ResumeLayout(False)
        Me.frmGoAndProgress7.ResumeLayout(False)
        Me.frmHandlingDuplicates7.ResumeLayout(False)
        Me.frmHandlingDuplicates7.PerformLayout()
        CType(Me.txtMoveTo7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmDataToCompare7.ResumeLayout(False)
        Me.frmDataToCompare7.PerformLayout()
        Me.frmWhereToScan7.ResumeLayout(False)
        CType(Me.lstFolderName7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage8.ResumeLayout(False)
        Me.frmAcrossDuplicates.ResumeLayout(False)
        CType(Me.lstAcrossFolderName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmGoAndProgress8.ResumeLayout(False)
        Me.frmHandlingDuplicates8.ResumeLayout(False)
        Me.frmHandlingDuplicates8.PerformLayout()
        CType(Me.txtMoveTo8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmDataToCompare8.ResumeLayout(False)
        Me.frmDataToCompare8.PerformLayout()
        Me.frmWhereToScan8.ResumeLayout(False)
        CType(Me.lstFolderName8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage9.ResumeLayout(False)
        Me.frmAdvancedSettingsEx.ResumeLayout(False)
        Me.frmAdvancedSettingsEx.PerformLayout()
        CType(Me.txtCompareWithinSeconds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxDuplicatesEx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents vsIndexTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage3 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage4 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage5 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage6 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage7 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents frmWhereToScan1 As System.Windows.Forms.GroupBox
    Friend WithEvents frmHandlingDuplicates1 As System.Windows.Forms.GroupBox
    Friend WithEvents frmDataToCompare1 As System.Windows.Forms.GroupBox
    Friend WithEvents C1DockingTabPage8 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents frmGoAndProgress1 As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents frmAcrossDuplicates As System.Windows.Forms.GroupBox
    Friend WithEvents lstAcrossFolderName As C1.Win.C1List.C1List
    Friend WithEvents cmdAcrossMultiFolders As C1.Win.C1Input.C1Button
    Friend WithEvents cmdAcrossDuplicateFolders As C1.Win.C1Input.C1Button
    Friend WithEvents frmGoAndProgress8 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDelete8 As C1.Win.C1Input.C1Button
    Friend WithEvents ProgressBar8 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblFolderName8 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents frmHandlingDuplicates8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMoveTo8 As C1.Win.C1Input.C1TextBox
    Friend WithEvents cmdMoveTo8 As C1.Win.C1Input.C1Button
    Friend WithEvents optMove8 As System.Windows.Forms.RadioButton
    Friend WithEvents optDelete8 As System.Windows.Forms.RadioButton
    Friend WithEvents frmDataToCompare8 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAcrossSentTime As System.Windows.Forms.CheckBox
    Friend WithEvents chkAcrossReceivedTime As System.Windows.Forms.CheckBox
    Friend WithEvents chkAcrossImportance As System.Windows.Forms.CheckBox
    Friend WithEvents chkAcrossSenderName As System.Windows.Forms.CheckBox
    Friend WithEvents chkAcrossRecipientsName As System.Windows.Forms.CheckBox
    Friend WithEvents chkAcrossAttachmentsCount As System.Windows.Forms.CheckBox
    Friend WithEvents chkAcrossBody As System.Windows.Forms.CheckBox
    Friend WithEvents chkAcrossSubject As System.Windows.Forms.CheckBox
    Friend WithEvents frmWhereToScan8 As System.Windows.Forms.GroupBox
    Friend WithEvents lstFolderName8 As C1.Win.C1List.C1List
    Friend WithEvents cmdChooseMulti8 As C1.Win.C1Input.C1Button
    Friend WithEvents cmdChooseFolder8 As C1.Win.C1Input.C1Button
    Friend WithEvents lblCompareAgainstFolderName As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents frmGoAndProgress2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDelete2 As C1.Win.C1Input.C1Button
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblFolderName2 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents frmHandlingDuplicates2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMoveTo2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents cmdMoveTo2 As C1.Win.C1Input.C1Button
    Friend WithEvents optMove2 As System.Windows.Forms.RadioButton
    Friend WithEvents optDelete2 As System.Windows.Forms.RadioButton
    Friend WithEvents frmDataToCompare2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkBusinessFax As System.Windows.Forms.CheckBox
    Friend WithEvents chkBusinessTelephone As System.Windows.Forms.CheckBox
    Friend WithEvents chkFileAs As System.Windows.Forms.CheckBox
    Friend WithEvents chkMobilePhone As System.Windows.Forms.CheckBox
    Friend WithEvents chkNotesArea As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmailAddress As System.Windows.Forms.CheckBox
    Friend WithEvents chkHomePhone As System.Windows.Forms.CheckBox
    Friend WithEvents chkHomeAddress As System.Windows.Forms.CheckBox
    Friend WithEvents chkBusinessAddress As System.Windows.Forms.CheckBox
    Friend WithEvents chkCompanyName As System.Windows.Forms.CheckBox
    Friend WithEvents chkLastName As System.Windows.Forms.CheckBox
    Friend WithEvents chkFirstName As System.Windows.Forms.CheckBox
    Friend WithEvents frmWhereToScan2 As System.Windows.Forms.GroupBox
    Friend WithEvents lstFolderName2 As C1.Win.C1List.C1List
    Friend WithEvents cmdChooseMulti2 As C1.Win.C1Input.C1Button
    Friend WithEvents cmdChooseFolder2 As C1.Win.C1Input.C1Button
    Friend WithEvents frmGoAndProgress3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDelete3 As C1.Win.C1Input.C1Button
    Friend WithEvents ProgressBar3 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblFolderName3 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents frmHandlingDuplicates3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMoveTo3 As C1.Win.C1Input.C1TextBox
    Friend WithEvents cmdMoveTo3 As C1.Win.C1Input.C1Button
    Friend WithEvents optMove3 As System.Windows.Forms.RadioButton
    Friend WithEvents optDelete3 As System.Windows.Forms.RadioButton
    Friend WithEvents frmDataToCompare3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkRequiredAttendees As System.Windows.Forms.CheckBox
    Friend WithEvents chkRecurrenceState As System.Windows.Forms.CheckBox
    Friend WithEvents chkCategories As System.Windows.Forms.CheckBox
    Friend WithEvents chkAppointmentBody As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnd As System.Windows.Forms.CheckBox
    Friend WithEvents chkStart As System.Windows.Forms.CheckBox
    Friend WithEvents chkLocation As System.Windows.Forms.CheckBox
    Friend WithEvents chkAppointmentSubject As System.Windows.Forms.CheckBox
    Friend WithEvents frmWhereToScan3 As System.Windows.Forms.GroupBox
    Friend WithEvents lstFolderName3 As C1.Win.C1List.C1List
    Friend WithEvents cmdChooseMulti3 As C1.Win.C1Input.C1Button
    Friend WithEvents cmdChooseFolder3 As C1.Win.C1Input.C1Button
    Friend WithEvents frmGoAndProgress4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDelete4 As C1.Win.C1Input.C1Button
    Friend WithEvents ProgressBar4 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblFolderName4 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents frmHandlingDuplicates4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMoveTo4 As C1.Win.C1Input.C1TextBox
    Friend WithEvents cmdMoveTo4 As C1.Win.C1Input.C1Button
    Friend WithEvents optMove4 As System.Windows.Forms.RadioButton
    Friend WithEvents optDelete4 As System.Windows.Forms.RadioButton
    Friend WithEvents frmDataToCompare4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkTaskBody As System.Windows.Forms.CheckBox
    Friend WithEvents chkTaskOwner As System.Windows.Forms.CheckBox
    Friend WithEvents chkTaskPercentComplete As System.Windows.Forms.CheckBox
    Friend WithEvents chkTaskImportance As System.Windows.Forms.CheckBox
    Friend WithEvents chkTaskStatus As System.Windows.Forms.CheckBox
    Friend WithEvents chkTaskStartDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkTaskDueDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkTaskSubject As System.Windows.Forms.CheckBox
    Friend WithEvents frmWhereToScan4 As System.Windows.Forms.GroupBox
    Friend WithEvents lstFolderName4 As C1.Win.C1List.C1List
    Friend WithEvents cmdChooseMulti4 As C1.Win.C1Input.C1Button
    Friend WithEvents cmdChooseFolder4 As C1.Win.C1Input.C1Button
    Friend WithEvents C1DockingTabPage9 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents chkSentTime As System.Windows.Forms.CheckBox
    Friend WithEvents chkReceivedTime As System.Windows.Forms.CheckBox
    Friend WithEvents chkImportance As System.Windows.Forms.CheckBox
    Friend WithEvents chkSenderName As System.Windows.Forms.CheckBox
    Friend WithEvents chkRecipientsName As System.Windows.Forms.CheckBox
    Friend WithEvents chkAttachmentsCount As System.Windows.Forms.CheckBox
    Friend WithEvents chkBody As System.Windows.Forms.CheckBox
    Friend WithEvents chkSubject As System.Windows.Forms.CheckBox
    Friend WithEvents lstFolderName1 As C1.Win.C1List.C1List
    Friend WithEvents cmdChooseMulti1 As C1.Win.C1Input.C1Button
    Friend WithEvents cmdChooseFolder1 As C1.Win.C1Input.C1Button
    Friend WithEvents optMove1 As System.Windows.Forms.RadioButton
    Friend WithEvents optDelete1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtMoveTo1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents cmdMoveTo1 As C1.Win.C1Input.C1Button
    Friend WithEvents cmdDelete1 As C1.Win.C1Input.C1Button
    Friend WithEvents lblFolderName1 As C1.Win.C1SuperTooltip.C1SuperLabel

    Friend WithEvents frmGoAndProgress5 As GroupBox
    Friend WithEvents frmHandlingDuplicates5 As GroupBox
    Friend WithEvents frmDataToCompare5 As GroupBox
    Friend WithEvents frmWhereToScan5 As GroupBox
    Friend WithEvents frmGoAndProgress6 As GroupBox
    Friend WithEvents frmHandlingDuplicates6 As GroupBox
    Friend WithEvents frmDataToCompare6 As GroupBox
    Friend WithEvents frmWhereToScan6 As GroupBox
    Friend WithEvents frmGoAndProgress7 As GroupBox
    Friend WithEvents frmHandlingDuplicates7 As GroupBox
    Friend WithEvents frmDataToCompare7 As GroupBox
    Friend WithEvents frmWhereToScan7 As GroupBox
    Friend WithEvents cmdDelete5 As C1.Win.C1Input.C1Button
    Friend WithEvents ProgressBar5 As ProgressBar
    Friend WithEvents lblFolderName5 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents txtMoveTo5 As C1.Win.C1Input.C1TextBox
    Friend WithEvents cmdMoveTo5 As C1.Win.C1Input.C1Button
    Friend WithEvents optMove5 As RadioButton
    Friend WithEvents optDelete5 As RadioButton
    Friend WithEvents chkNoteColor As CheckBox
    Friend WithEvents chkNoteBody As CheckBox
    Friend WithEvents chkNoteSubject As CheckBox
    Friend WithEvents lstFolderName5 As C1.Win.C1List.C1List
    Friend WithEvents cmdChooseMulti5 As C1.Win.C1Input.C1Button
    Friend WithEvents cmdChooseFolder5 As C1.Win.C1Input.C1Button
    Friend WithEvents chkJournalContactNames As CheckBox
    Friend WithEvents chkJournalEnd As CheckBox
    Friend WithEvents chkJournalStart As CheckBox
    Friend WithEvents chkJournalCategories As CheckBox
    Friend WithEvents chkJournalAttachmentsCount As CheckBox
    Friend WithEvents chkJournalBody As CheckBox
    Friend WithEvents chkJournalSubject As CheckBox
    Friend WithEvents lstFolderName6 As C1.Win.C1List.C1List
    Friend WithEvents cmdChooseMulti6 As C1.Win.C1Input.C1Button
    Friend WithEvents cmdChooseFolder6 As C1.Win.C1Input.C1Button
    Friend WithEvents cmdDelete6 As C1.Win.C1Input.C1Button
    Friend WithEvents ProgressBar6 As ProgressBar
    Friend WithEvents lblFolderName6 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents txtMoveTo6 As C1.Win.C1Input.C1TextBox
    Friend WithEvents cmdMoveTo6 As C1.Win.C1Input.C1Button
    Friend WithEvents optMove6 As RadioButton
    Friend WithEvents optDelete6 As RadioButton
    Friend WithEvents cmdDelete7 As C1.Win.C1Input.C1Button
    Friend WithEvents ProgressBar7 As ProgressBar
    Friend WithEvents lblFolderName7 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents txtMoveTo7 As C1.Win.C1Input.C1TextBox
    Friend WithEvents cmdMoveTo7 As C1.Win.C1Input.C1Button
    Friend WithEvents optMove7 As RadioButton
    Friend WithEvents optDelete7 As RadioButton
    Friend WithEvents chkPostSentTime As CheckBox
    Friend WithEvents chkPostReceivedTime As CheckBox
    Friend WithEvents chkPostImportance As CheckBox
    Friend WithEvents chkPostSenderName As CheckBox
    Friend WithEvents chkPostAttachmentsCount As CheckBox
    Friend WithEvents chkPostBody As CheckBox
    Friend WithEvents chkPostSubject As CheckBox
    Friend WithEvents lstFolderName7 As C1.Win.C1List.C1List
    Friend WithEvents cmdChooseMulti7 As C1.Win.C1Input.C1Button
    Friend WithEvents cmdChooseFolder7 As C1.Win.C1Input.C1Button
    Friend WithEvents frmAdvancedSettingsEx As GroupBox
    Friend WithEvents lblCompareWithinSeconds2 As Label
    Friend WithEvents lblCompareWithinSeconds1 As Label
    Friend WithEvents lblMaxDuplicates As Label
    Friend WithEvents txtCompareWithinSeconds As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtMaxDuplicatesEx As C1.Win.C1Input.C1TextBox

End Class
