<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.cmdShowSettings = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdTarget = New System.Windows.Forms.Button
        Me.cmdSource = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtEXIFdetails = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TargetCatalog = New System.Windows.Forms.TextBox
        Me.cmbSource = New System.Windows.Forms.ComboBox
        Me.SourceCatalog = New System.Windows.Forms.TextBox
        Me.cmbTarget = New System.Windows.Forms.ComboBox
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdCreateLists = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.grpCatalogLevel = New System.Windows.Forms.GroupBox
        Me.PictureBoxSample = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.pnlAdjust = New System.Windows.Forms.Panel
        Me.chkTimeAdjust = New System.Windows.Forms.CheckBox
        Me.lblTimeAdjustHour = New System.Windows.Forms.Label
        Me.lblTimeAdjustMin = New System.Windows.Forms.Label
        Me.lblTimeAdjustSec = New System.Windows.Forms.Label
        Me.txtTimeAdjustSec = New System.Windows.Forms.TextBox
        Me.txtTimeAdjustMin = New System.Windows.Forms.TextBox
        Me.txtTimeAdjustHour = New System.Windows.Forms.TextBox
        Me.txtDateAdjustDays = New System.Windows.Forms.TextBox
        Me.txtDateAdjustMonths = New System.Windows.Forms.TextBox
        Me.txtDateAdjustYears = New System.Windows.Forms.TextBox
        Me.lblDateAdjustYears = New System.Windows.Forms.Label
        Me.lblDateAdjustDays = New System.Windows.Forms.Label
        Me.lblDateAdjustMonths = New System.Windows.Forms.Label
        Me.chkDateAdjust = New System.Windows.Forms.CheckBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.grpAdvanced2 = New System.Windows.Forms.GroupBox
        Me.cmbTextCatalog_Filename = New System.Windows.Forms.ComboBox
        Me.cmbChar = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.chkDate = New System.Windows.Forms.CheckBox
        Me.txtTextCatalog = New System.Windows.Forms.TextBox
        Me.chkTextCatalog = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkClock = New System.Windows.Forms.CheckBox
        Me.pnlWork = New System.Windows.Forms.Panel
        Me.ToListGrid = New System.Windows.Forms.DataGridView
        Me.OrigName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FullName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EXIFdate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtProgress = New System.Windows.Forms.TextBox
        Me.cmdAllowMove = New System.Windows.Forms.Button
        Me.chkShowDetails = New System.Windows.Forms.CheckBox
        Me.chkShowPicture = New System.Windows.Forms.CheckBox
        Me.txtTo = New System.Windows.Forms.TextBox
        Me.FromList = New System.Windows.Forms.ListBox
        Me.txtFrom = New System.Windows.Forms.TextBox
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdAlla = New System.Windows.Forms.Button
        Me.cmdLeft = New System.Windows.Forms.Button
        Me.cmdRight = New System.Windows.Forms.Button
        Me.cmdCopy = New System.Windows.Forms.Button
        Me.txt5 = New System.Windows.Forms.RichTextBox
        Me.txt4 = New System.Windows.Forms.RichTextBox
        Me.btnPrev = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Process1 = New System.Diagnostics.Process
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdAbout = New System.Windows.Forms.Button
        Me.lblMoveRowUp = New System.Windows.Forms.Label
        Me.lblMoveRowDown = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.txt6 = New System.Windows.Forms.RichTextBox
        Me.cmdShowFull = New System.Windows.Forms.Button
        Me.cmdShowWizard = New System.Windows.Forms.Button
        Me.txt1 = New System.Windows.Forms.RichTextBox
        Me.btnExitWiz = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.txt2 = New System.Windows.Forms.RichTextBox
        Me.txt3 = New System.Windows.Forms.RichTextBox
        Me.cmdMoveRowDown = New System.Windows.Forms.Button
        Me.cmdMoveRowUp = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpCatalogLevel.SuspendLayout()
        CType(Me.PictureBoxSample, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAdjust.SuspendLayout()
        Me.grpAdvanced2.SuspendLayout()
        Me.pnlWork.SuspendLayout()
        CType(Me.ToListGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdShowSettings
        '
        resources.ApplyResources(Me.cmdShowSettings, "cmdShowSettings")
        Me.cmdShowSettings.Name = "cmdShowSettings"
        Me.ToolTip1.SetToolTip(Me.cmdShowSettings, resources.GetString("cmdShowSettings.ToolTip"))
        Me.cmdShowSettings.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.cmdTarget)
        Me.Panel1.Controls.Add(Me.cmdSource)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtEXIFdetails)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TargetCatalog)
        Me.Panel1.Controls.Add(Me.cmbSource)
        Me.Panel1.Controls.Add(Me.SourceCatalog)
        Me.Panel1.Controls.Add(Me.cmbTarget)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'cmdTarget
        '
        Me.cmdTarget.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.cmdTarget, "cmdTarget")
        Me.cmdTarget.Name = "cmdTarget"
        Me.ToolTip1.SetToolTip(Me.cmdTarget, resources.GetString("cmdTarget.ToolTip"))
        Me.cmdTarget.UseVisualStyleBackColor = False
        '
        'cmdSource
        '
        Me.cmdSource.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdSource, "cmdSource")
        Me.cmdSource.Name = "cmdSource"
        Me.ToolTip1.SetToolTip(Me.cmdSource, resources.GetString("cmdSource.ToolTip"))
        Me.cmdSource.UseVisualStyleBackColor = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label4.Name = "Label4"
        '
        'txtEXIFdetails
        '
        resources.ApplyResources(Me.txtEXIFdetails, "txtEXIFdetails")
        Me.txtEXIFdetails.Name = "txtEXIFdetails"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'TargetCatalog
        '
        Me.TargetCatalog.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.TargetCatalog, "TargetCatalog")
        Me.TargetCatalog.Name = "TargetCatalog"
        Me.TargetCatalog.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TargetCatalog, resources.GetString("TargetCatalog.ToolTip"))
        '
        'cmbSource
        '
        Me.cmbSource.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbSource, "cmbSource")
        Me.cmbSource.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSource.FormattingEnabled = True
        Me.cmbSource.Name = "cmbSource"
        Me.ToolTip1.SetToolTip(Me.cmbSource, resources.GetString("cmbSource.ToolTip"))
        '
        'SourceCatalog
        '
        Me.SourceCatalog.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.SourceCatalog, "SourceCatalog")
        Me.SourceCatalog.Name = "SourceCatalog"
        Me.SourceCatalog.TabStop = False
        Me.ToolTip1.SetToolTip(Me.SourceCatalog, resources.GetString("SourceCatalog.ToolTip"))
        '
        'cmbTarget
        '
        Me.cmbTarget.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbTarget.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTarget, "cmbTarget")
        Me.cmbTarget.FormattingEnabled = True
        Me.cmbTarget.Name = "cmbTarget"
        Me.ToolTip1.SetToolTip(Me.cmbTarget, resources.GetString("cmbTarget.ToolTip"))
        '
        'cmdExit
        '
        resources.ApplyResources(Me.cmdExit, "cmdExit")
        Me.cmdExit.ForeColor = System.Drawing.Color.Red
        Me.cmdExit.Name = "cmdExit"
        Me.ToolTip1.SetToolTip(Me.cmdExit, resources.GetString("cmdExit.ToolTip"))
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'cmdCreateLists
        '
        resources.ApplyResources(Me.cmdCreateLists, "cmdCreateLists")
        Me.cmdCreateLists.Name = "cmdCreateLists"
        Me.cmdCreateLists.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.grpCatalogLevel)
        Me.Panel2.Controls.Add(Me.Label5)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'grpCatalogLevel
        '
        Me.grpCatalogLevel.Controls.Add(Me.PictureBoxSample)
        Me.grpCatalogLevel.Controls.Add(Me.PictureBox4)
        Me.grpCatalogLevel.Controls.Add(Me.RadioButton4)
        Me.grpCatalogLevel.Controls.Add(Me.PictureBox3)
        Me.grpCatalogLevel.Controls.Add(Me.RadioButton3)
        Me.grpCatalogLevel.Controls.Add(Me.PictureBox2)
        Me.grpCatalogLevel.Controls.Add(Me.PictureBox1)
        Me.grpCatalogLevel.Controls.Add(Me.RadioButton1)
        Me.grpCatalogLevel.Controls.Add(Me.RadioButton2)
        resources.ApplyResources(Me.grpCatalogLevel, "grpCatalogLevel")
        Me.grpCatalogLevel.Name = "grpCatalogLevel"
        Me.grpCatalogLevel.TabStop = False
        '
        'PictureBoxSample
        '
        Me.PictureBoxSample.Image = My.Resources.Resources.CatalogMonth
        resources.ApplyResources(Me.PictureBoxSample, "PictureBoxSample")
        Me.PictureBoxSample.Name = "PictureBoxSample"
        Me.PictureBoxSample.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.CatalogNoneS
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        '
        'RadioButton4
        '
        resources.ApplyResources(Me.RadioButton4, "RadioButton4")
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Tag = "Level"
        Me.ToolTip1.SetToolTip(Me.RadioButton4, resources.GetString("RadioButton4.ToolTip"))
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.CatalogYear
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        '
        'RadioButton3
        '
        resources.ApplyResources(Me.RadioButton3, "RadioButton3")
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Tag = "YearLevel"
        Me.ToolTip1.SetToolTip(Me.RadioButton3, resources.GetString("RadioButton3.ToolTip"))
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.CatalogMonth
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.CatalogDay
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'RadioButton1
        '
        resources.ApplyResources(Me.RadioButton1, "RadioButton1")
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Tag = "DayLevel"
        Me.ToolTip1.SetToolTip(Me.RadioButton1, resources.GetString("RadioButton1.ToolTip"))
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        resources.ApplyResources(Me.RadioButton2, "RadioButton2")
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Tag = "MonthLevel"
        Me.ToolTip1.SetToolTip(Me.RadioButton2, resources.GetString("RadioButton2.ToolTip"))
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label5.Name = "Label5"
        '
        'pnlAdjust
        '
        Me.pnlAdjust.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlAdjust.Controls.Add(Me.chkTimeAdjust)
        Me.pnlAdjust.Controls.Add(Me.lblTimeAdjustHour)
        Me.pnlAdjust.Controls.Add(Me.lblTimeAdjustMin)
        Me.pnlAdjust.Controls.Add(Me.lblTimeAdjustSec)
        Me.pnlAdjust.Controls.Add(Me.txtTimeAdjustSec)
        Me.pnlAdjust.Controls.Add(Me.txtTimeAdjustMin)
        Me.pnlAdjust.Controls.Add(Me.txtTimeAdjustHour)
        Me.pnlAdjust.Controls.Add(Me.txtDateAdjustDays)
        Me.pnlAdjust.Controls.Add(Me.txtDateAdjustMonths)
        Me.pnlAdjust.Controls.Add(Me.txtDateAdjustYears)
        Me.pnlAdjust.Controls.Add(Me.lblDateAdjustYears)
        Me.pnlAdjust.Controls.Add(Me.lblDateAdjustDays)
        Me.pnlAdjust.Controls.Add(Me.lblDateAdjustMonths)
        Me.pnlAdjust.Controls.Add(Me.chkDateAdjust)
        Me.pnlAdjust.Controls.Add(Me.lblDate)
        Me.pnlAdjust.Controls.Add(Me.grpAdvanced2)
        Me.pnlAdjust.Controls.Add(Me.Label6)
        Me.pnlAdjust.Controls.Add(Me.chkClock)
        resources.ApplyResources(Me.pnlAdjust, "pnlAdjust")
        Me.pnlAdjust.Name = "pnlAdjust"
        '
        'chkTimeAdjust
        '
        resources.ApplyResources(Me.chkTimeAdjust, "chkTimeAdjust")
        Me.chkTimeAdjust.Name = "chkTimeAdjust"
        Me.ToolTip1.SetToolTip(Me.chkTimeAdjust, resources.GetString("chkTimeAdjust.ToolTip"))
        Me.chkTimeAdjust.UseVisualStyleBackColor = True
        '
        'lblTimeAdjustHour
        '
        resources.ApplyResources(Me.lblTimeAdjustHour, "lblTimeAdjustHour")
        Me.lblTimeAdjustHour.Name = "lblTimeAdjustHour"
        '
        'lblTimeAdjustMin
        '
        resources.ApplyResources(Me.lblTimeAdjustMin, "lblTimeAdjustMin")
        Me.lblTimeAdjustMin.Name = "lblTimeAdjustMin"
        '
        'lblTimeAdjustSec
        '
        resources.ApplyResources(Me.lblTimeAdjustSec, "lblTimeAdjustSec")
        Me.lblTimeAdjustSec.Name = "lblTimeAdjustSec"
        '
        'txtTimeAdjustSec
        '
        resources.ApplyResources(Me.txtTimeAdjustSec, "txtTimeAdjustSec")
        Me.txtTimeAdjustSec.Name = "txtTimeAdjustSec"
        Me.ToolTip1.SetToolTip(Me.txtTimeAdjustSec, resources.GetString("txtTimeAdjustSec.ToolTip"))
        '
        'txtTimeAdjustMin
        '
        resources.ApplyResources(Me.txtTimeAdjustMin, "txtTimeAdjustMin")
        Me.txtTimeAdjustMin.Name = "txtTimeAdjustMin"
        Me.ToolTip1.SetToolTip(Me.txtTimeAdjustMin, resources.GetString("txtTimeAdjustMin.ToolTip"))
        '
        'txtTimeAdjustHour
        '
        resources.ApplyResources(Me.txtTimeAdjustHour, "txtTimeAdjustHour")
        Me.txtTimeAdjustHour.Name = "txtTimeAdjustHour"
        Me.ToolTip1.SetToolTip(Me.txtTimeAdjustHour, resources.GetString("txtTimeAdjustHour.ToolTip"))
        '
        'txtDateAdjustDays
        '
        resources.ApplyResources(Me.txtDateAdjustDays, "txtDateAdjustDays")
        Me.txtDateAdjustDays.Name = "txtDateAdjustDays"
        Me.ToolTip1.SetToolTip(Me.txtDateAdjustDays, resources.GetString("txtDateAdjustDays.ToolTip"))
        '
        'txtDateAdjustMonths
        '
        resources.ApplyResources(Me.txtDateAdjustMonths, "txtDateAdjustMonths")
        Me.txtDateAdjustMonths.Name = "txtDateAdjustMonths"
        Me.ToolTip1.SetToolTip(Me.txtDateAdjustMonths, resources.GetString("txtDateAdjustMonths.ToolTip"))
        '
        'txtDateAdjustYears
        '
        resources.ApplyResources(Me.txtDateAdjustYears, "txtDateAdjustYears")
        Me.txtDateAdjustYears.Name = "txtDateAdjustYears"
        Me.ToolTip1.SetToolTip(Me.txtDateAdjustYears, resources.GetString("txtDateAdjustYears.ToolTip"))
        '
        'lblDateAdjustYears
        '
        resources.ApplyResources(Me.lblDateAdjustYears, "lblDateAdjustYears")
        Me.lblDateAdjustYears.Name = "lblDateAdjustYears"
        '
        'lblDateAdjustDays
        '
        resources.ApplyResources(Me.lblDateAdjustDays, "lblDateAdjustDays")
        Me.lblDateAdjustDays.Name = "lblDateAdjustDays"
        '
        'lblDateAdjustMonths
        '
        resources.ApplyResources(Me.lblDateAdjustMonths, "lblDateAdjustMonths")
        Me.lblDateAdjustMonths.Name = "lblDateAdjustMonths"
        '
        'chkDateAdjust
        '
        resources.ApplyResources(Me.chkDateAdjust, "chkDateAdjust")
        Me.chkDateAdjust.BackColor = System.Drawing.SystemColors.Control
        Me.chkDateAdjust.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateAdjust.Name = "chkDateAdjust"
        Me.ToolTip1.SetToolTip(Me.chkDateAdjust, resources.GetString("chkDateAdjust.ToolTip"))
        Me.chkDateAdjust.UseVisualStyleBackColor = False
        '
        'lblDate
        '
        resources.ApplyResources(Me.lblDate, "lblDate")
        Me.lblDate.Name = "lblDate"
        '
        'grpAdvanced2
        '
        Me.grpAdvanced2.Controls.Add(Me.cmbTextCatalog_Filename)
        Me.grpAdvanced2.Controls.Add(Me.cmbChar)
        Me.grpAdvanced2.Controls.Add(Me.Label7)
        Me.grpAdvanced2.Controls.Add(Me.txtDate)
        Me.grpAdvanced2.Controls.Add(Me.chkDate)
        Me.grpAdvanced2.Controls.Add(Me.txtTextCatalog)
        Me.grpAdvanced2.Controls.Add(Me.chkTextCatalog)
        resources.ApplyResources(Me.grpAdvanced2, "grpAdvanced2")
        Me.grpAdvanced2.Name = "grpAdvanced2"
        Me.grpAdvanced2.TabStop = False
        '
        'cmbTextCatalog_Filename
        '
        Me.cmbTextCatalog_Filename.FormattingEnabled = True
        Me.cmbTextCatalog_Filename.Items.AddRange(New Object() {resources.GetString("cmbTextCatalog_Filename.Items"), resources.GetString("cmbTextCatalog_Filename.Items1")})
        resources.ApplyResources(Me.cmbTextCatalog_Filename, "cmbTextCatalog_Filename")
        Me.cmbTextCatalog_Filename.Name = "cmbTextCatalog_Filename"
        Me.ToolTip1.SetToolTip(Me.cmbTextCatalog_Filename, resources.GetString("cmbTextCatalog_Filename.ToolTip"))
        '
        'cmbChar
        '
        resources.ApplyResources(Me.cmbChar, "cmbChar")
        Me.cmbChar.FormattingEnabled = True
        Me.cmbChar.Items.AddRange(New Object() {resources.GetString("cmbChar.Items"), resources.GetString("cmbChar.Items1"), resources.GetString("cmbChar.Items2")})
        Me.cmbChar.Name = "cmbChar"
        Me.ToolTip1.SetToolTip(Me.cmbChar, resources.GetString("cmbChar.ToolTip"))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'txtDate
        '
        resources.ApplyResources(Me.txtDate, "txtDate")
        Me.txtDate.Name = "txtDate"
        Me.ToolTip1.SetToolTip(Me.txtDate, resources.GetString("txtDate.ToolTip"))
        '
        'chkDate
        '
        resources.ApplyResources(Me.chkDate, "chkDate")
        Me.chkDate.Name = "chkDate"
        Me.ToolTip1.SetToolTip(Me.chkDate, resources.GetString("chkDate.ToolTip"))
        Me.chkDate.UseVisualStyleBackColor = True
        '
        'txtTextCatalog
        '
        resources.ApplyResources(Me.txtTextCatalog, "txtTextCatalog")
        Me.txtTextCatalog.Name = "txtTextCatalog"
        Me.ToolTip1.SetToolTip(Me.txtTextCatalog, resources.GetString("txtTextCatalog.ToolTip"))
        '
        'chkTextCatalog
        '
        resources.ApplyResources(Me.chkTextCatalog, "chkTextCatalog")
        Me.chkTextCatalog.Name = "chkTextCatalog"
        Me.ToolTip1.SetToolTip(Me.chkTextCatalog, resources.GetString("chkTextCatalog.ToolTip"))
        Me.chkTextCatalog.UseVisualStyleBackColor = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label6.Name = "Label6"
        '
        'chkClock
        '
        resources.ApplyResources(Me.chkClock, "chkClock")
        Me.chkClock.Name = "chkClock"
        Me.ToolTip1.SetToolTip(Me.chkClock, resources.GetString("chkClock.ToolTip"))
        Me.chkClock.UseVisualStyleBackColor = True
        '
        'pnlWork
        '
        resources.ApplyResources(Me.pnlWork, "pnlWork")
        Me.pnlWork.BackColor = System.Drawing.SystemColors.Control
        Me.pnlWork.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlWork.Controls.Add(Me.ToListGrid)
        Me.pnlWork.Controls.Add(Me.txtProgress)
        Me.pnlWork.Controls.Add(Me.cmdAllowMove)
        Me.pnlWork.Controls.Add(Me.chkShowDetails)
        Me.pnlWork.Controls.Add(Me.chkShowPicture)
        Me.pnlWork.Controls.Add(Me.txtTo)
        Me.pnlWork.Controls.Add(Me.FromList)
        Me.pnlWork.Controls.Add(Me.txtFrom)
        Me.pnlWork.Controls.Add(Me.cmdNext)
        Me.pnlWork.Controls.Add(Me.cmdAlla)
        Me.pnlWork.Controls.Add(Me.cmdLeft)
        Me.pnlWork.Controls.Add(Me.cmdRight)
        Me.pnlWork.Controls.Add(Me.cmdCopy)
        Me.pnlWork.MinimumSize = New System.Drawing.Size(4, 300)
        Me.pnlWork.Name = "pnlWork"
        '
        'ToListGrid
        '
        Me.ToListGrid.AllowUserToAddRows = False
        Me.ToListGrid.AllowUserToDeleteRows = False
        Me.ToListGrid.AllowUserToResizeColumns = False
        Me.ToListGrid.AllowUserToResizeRows = False
        resources.ApplyResources(Me.ToListGrid, "ToListGrid")
        Me.ToListGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToListGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ToListGrid.CausesValidation = False
        Me.ToListGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ToListGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.ToListGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ToListGrid.ColumnHeadersVisible = False
        Me.ToListGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OrigName, Me.FullName, Me.EXIFdate})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ToListGrid.DefaultCellStyle = DataGridViewCellStyle2
        Me.ToListGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.ToListGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToListGrid.Name = "ToListGrid"
        Me.ToListGrid.ReadOnly = True
        Me.ToListGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ToListGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.ToListGrid.RowHeadersVisible = False
        Me.ToListGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToListGrid.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.ToListGrid.RowTemplate.Height = 18
        Me.ToListGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ToListGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ToolTip1.SetToolTip(Me.ToListGrid, resources.GetString("ToListGrid.ToolTip"))
        '
        'OrigName
        '
        Me.OrigName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        resources.ApplyResources(Me.OrigName, "OrigName")
        Me.OrigName.Name = "OrigName"
        Me.OrigName.ReadOnly = True
        '
        'FullName
        '
        Me.FullName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        resources.ApplyResources(Me.FullName, "FullName")
        Me.FullName.Name = "FullName"
        Me.FullName.ReadOnly = True
        Me.FullName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'EXIFdate
        '
        Me.EXIFdate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        resources.ApplyResources(Me.EXIFdate, "EXIFdate")
        Me.EXIFdate.Name = "EXIFdate"
        Me.EXIFdate.ReadOnly = True
        '
        'txtProgress
        '
        resources.ApplyResources(Me.txtProgress, "txtProgress")
        Me.txtProgress.Name = "txtProgress"
        '
        'cmdAllowMove
        '
        resources.ApplyResources(Me.cmdAllowMove, "cmdAllowMove")
        Me.cmdAllowMove.Image = My.Resources.Resources.ARROW3A
        Me.cmdAllowMove.Name = "cmdAllowMove"
        Me.ToolTip1.SetToolTip(Me.cmdAllowMove, resources.GetString("cmdAllowMove.ToolTip"))
        Me.cmdAllowMove.UseVisualStyleBackColor = True
        '
        'chkShowDetails
        '
        resources.ApplyResources(Me.chkShowDetails, "chkShowDetails")
        Me.chkShowDetails.Name = "chkShowDetails"
        Me.ToolTip1.SetToolTip(Me.chkShowDetails, resources.GetString("chkShowDetails.ToolTip"))
        Me.chkShowDetails.UseVisualStyleBackColor = True
        '
        'chkShowPicture
        '
        resources.ApplyResources(Me.chkShowPicture, "chkShowPicture")
        Me.chkShowPicture.Name = "chkShowPicture"
        Me.ToolTip1.SetToolTip(Me.chkShowPicture, resources.GetString("chkShowPicture.ToolTip"))
        Me.chkShowPicture.UseVisualStyleBackColor = True
        '
        'txtTo
        '
        resources.ApplyResources(Me.txtTo, "txtTo")
        Me.txtTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTo.Name = "txtTo"
        Me.txtTo.ReadOnly = True
        Me.txtTo.TabStop = False
        '
        'FromList
        '
        Me.FromList.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.FromList.FormattingEnabled = True
        resources.ApplyResources(Me.FromList, "FromList")
        Me.FromList.Name = "FromList"
        Me.FromList.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.FromList.Sorted = True
        Me.ToolTip1.SetToolTip(Me.FromList, resources.GetString("FromList.ToolTip"))
        '
        'txtFrom
        '
        resources.ApplyResources(Me.txtFrom, "txtFrom")
        Me.txtFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.ReadOnly = True
        Me.txtFrom.TabStop = False
        '
        'cmdNext
        '
        resources.ApplyResources(Me.cmdNext, "cmdNext")
        Me.cmdNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdNext.Name = "cmdNext"
        Me.ToolTip1.SetToolTip(Me.cmdNext, resources.GetString("cmdNext.ToolTip"))
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'cmdAlla
        '
        resources.ApplyResources(Me.cmdAlla, "cmdAlla")
        Me.cmdAlla.Name = "cmdAlla"
        Me.ToolTip1.SetToolTip(Me.cmdAlla, resources.GetString("cmdAlla.ToolTip"))
        Me.cmdAlla.UseVisualStyleBackColor = True
        '
        'cmdLeft
        '
        resources.ApplyResources(Me.cmdLeft, "cmdLeft")
        Me.cmdLeft.Image = My.Resources.Resources.ARROW6B
        Me.cmdLeft.Name = "cmdLeft"
        Me.ToolTip1.SetToolTip(Me.cmdLeft, resources.GetString("cmdLeft.ToolTip"))
        Me.cmdLeft.UseVisualStyleBackColor = True
        '
        'cmdRight
        '
        resources.ApplyResources(Me.cmdRight, "cmdRight")
        Me.cmdRight.Image = My.Resources.Resources.ARROW6A
        Me.cmdRight.Name = "cmdRight"
        Me.ToolTip1.SetToolTip(Me.cmdRight, resources.GetString("cmdRight.ToolTip"))
        Me.cmdRight.UseVisualStyleBackColor = True
        '
        'cmdCopy
        '
        resources.ApplyResources(Me.cmdCopy, "cmdCopy")
        Me.cmdCopy.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopy.Name = "cmdCopy"
        Me.ToolTip1.SetToolTip(Me.cmdCopy, resources.GetString("cmdCopy.ToolTip"))
        Me.cmdCopy.UseVisualStyleBackColor = False
        '
        'txt5
        '
        resources.ApplyResources(Me.txt5, "txt5")
        Me.txt5.BackColor = System.Drawing.SystemColors.Highlight
        Me.txt5.CausesValidation = False
        Me.txt5.DetectUrls = False
        Me.txt5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt5.Name = "txt5"
        Me.txt5.ReadOnly = True
        Me.txt5.ShortcutsEnabled = False
        '
        'txt4
        '
        resources.ApplyResources(Me.txt4, "txt4")
        Me.txt4.BackColor = System.Drawing.SystemColors.Highlight
        Me.txt4.CausesValidation = False
        Me.txt4.DetectUrls = False
        Me.txt4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt4.Name = "txt4"
        Me.txt4.ReadOnly = True
        Me.txt4.ShortcutsEnabled = False
        '
        'btnPrev
        '
        resources.ApplyResources(Me.btnPrev, "btnPrev")
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.UseVisualStyleBackColor = True
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'Process1
        '
        Me.Process1.StartInfo.Domain = My.Resources.Resources.FromCatalog
        Me.Process1.StartInfo.LoadUserProfile = False
        Me.Process1.StartInfo.Password = Nothing
        Me.Process1.StartInfo.StandardErrorEncoding = Nothing
        Me.Process1.StartInfo.StandardOutputEncoding = Nothing
        Me.Process1.StartInfo.UserName = My.Resources.Resources.FromCatalog
        Me.Process1.SynchronizingObject = Me
        '
        'cmdAbout
        '
        resources.ApplyResources(Me.cmdAbout, "cmdAbout")
        Me.cmdAbout.Name = "cmdAbout"
        Me.cmdAbout.UseVisualStyleBackColor = True
        '
        'lblMoveRowUp
        '
        resources.ApplyResources(Me.lblMoveRowUp, "lblMoveRowUp")
        Me.lblMoveRowUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblMoveRowUp.Name = "lblMoveRowUp"
        '
        'lblMoveRowDown
        '
        resources.ApplyResources(Me.lblMoveRowDown, "lblMoveRowDown")
        Me.lblMoveRowDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblMoveRowDown.Name = "lblMoveRowDown"
        '
        'txt6
        '
        resources.ApplyResources(Me.txt6, "txt6")
        Me.txt6.BackColor = System.Drawing.SystemColors.Highlight
        Me.txt6.CausesValidation = False
        Me.txt6.DetectUrls = False
        Me.txt6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt6.Name = "txt6"
        Me.txt6.ReadOnly = True
        Me.txt6.ShortcutsEnabled = False
        Me.HelpProvider1.SetShowHelp(Me.txt6, CType(resources.GetObject("txt6.ShowHelp"), Boolean))
        '
        'cmdShowFull
        '
        resources.ApplyResources(Me.cmdShowFull, "cmdShowFull")
        Me.cmdShowFull.Name = "cmdShowFull"
        Me.HelpProvider1.SetShowHelp(Me.cmdShowFull, CType(resources.GetObject("cmdShowFull.ShowHelp"), Boolean))
        Me.cmdShowFull.UseVisualStyleBackColor = True
        '
        'cmdShowWizard
        '
        resources.ApplyResources(Me.cmdShowWizard, "cmdShowWizard")
        Me.cmdShowWizard.Name = "cmdShowWizard"
        Me.cmdShowWizard.UseVisualStyleBackColor = True
        '
        'txt1
        '
        resources.ApplyResources(Me.txt1, "txt1")
        Me.txt1.BackColor = System.Drawing.SystemColors.Highlight
        Me.txt1.CausesValidation = False
        Me.txt1.DetectUrls = False
        Me.txt1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt1.Name = "txt1"
        Me.txt1.ReadOnly = True
        Me.txt1.ShortcutsEnabled = False
        '
        'btnExitWiz
        '
        resources.ApplyResources(Me.btnExitWiz, "btnExitWiz")
        Me.btnExitWiz.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExitWiz.Name = "btnExitWiz"
        Me.btnExitWiz.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        resources.ApplyResources(Me.btnNext, "btnNext")
        Me.btnNext.Name = "btnNext"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'txt2
        '
        resources.ApplyResources(Me.txt2, "txt2")
        Me.txt2.BackColor = System.Drawing.SystemColors.Highlight
        Me.txt2.CausesValidation = False
        Me.txt2.DetectUrls = False
        Me.txt2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt2.Name = "txt2"
        Me.txt2.ReadOnly = True
        Me.txt2.ShortcutsEnabled = False
        '
        'txt3
        '
        resources.ApplyResources(Me.txt3, "txt3")
        Me.txt3.BackColor = System.Drawing.SystemColors.Highlight
        Me.txt3.CausesValidation = False
        Me.txt3.DetectUrls = False
        Me.txt3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt3.Name = "txt3"
        Me.txt3.ReadOnly = True
        Me.txt3.ShortcutsEnabled = False
        '
        'cmdMoveRowDown
        '
        Me.cmdMoveRowDown.Image = My.Resources.Resources.ARROW6C
        resources.ApplyResources(Me.cmdMoveRowDown, "cmdMoveRowDown")
        Me.cmdMoveRowDown.Name = "cmdMoveRowDown"
        Me.cmdMoveRowDown.UseVisualStyleBackColor = True
        '
        'cmdMoveRowUp
        '
        Me.cmdMoveRowUp.Image = My.Resources.Resources.ARROW6D
        resources.ApplyResources(Me.cmdMoveRowUp, "cmdMoveRowUp")
        Me.cmdMoveRowUp.Name = "cmdMoveRowUp"
        Me.cmdMoveRowUp.UseVisualStyleBackColor = True
        '
        'Form1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmdShowFull)
        Me.Controls.Add(Me.txt6)
        Me.Controls.Add(Me.txt1)
        Me.Controls.Add(Me.txt2)
        Me.Controls.Add(Me.txt3)
        Me.Controls.Add(Me.txt4)
        Me.Controls.Add(Me.txt5)
        Me.Controls.Add(Me.btnPrev)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnExitWiz)
        Me.Controls.Add(Me.cmdShowWizard)
        Me.Controls.Add(Me.cmdAbout)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdShowSettings)
        Me.Controls.Add(Me.lblMoveRowDown)
        Me.Controls.Add(Me.cmdMoveRowDown)
        Me.Controls.Add(Me.lblMoveRowUp)
        Me.Controls.Add(Me.cmdMoveRowUp)
        Me.Controls.Add(Me.pnlAdjust)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdCreateLists)
        Me.Controls.Add(Me.pnlWork)
        Me.HelpButton = True
        Me.Name = "Form1"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.grpCatalogLevel.ResumeLayout(False)
        Me.grpCatalogLevel.PerformLayout()
        CType(Me.PictureBoxSample, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAdjust.ResumeLayout(False)
        Me.pnlAdjust.PerformLayout()
        Me.grpAdvanced2.ResumeLayout(False)
        Me.grpAdvanced2.PerformLayout()
        Me.pnlWork.ResumeLayout(False)
        Me.pnlWork.PerformLayout()
        CType(Me.ToListGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdShowSettings As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SourceCatalog As System.Windows.Forms.TextBox
    Friend WithEvents TargetCatalog As System.Windows.Forms.TextBox
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdCreateLists As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents grpCatalogLevel As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBoxSample As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pnlAdjust As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkDate As System.Windows.Forms.CheckBox
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents chkClock As System.Windows.Forms.CheckBox
    Friend WithEvents txtTextCatalog As System.Windows.Forms.TextBox
    Friend WithEvents chkTextCatalog As System.Windows.Forms.CheckBox
    Friend WithEvents pnlWork As System.Windows.Forms.Panel
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents FromList As System.Windows.Forms.ListBox
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents chkShowPicture As System.Windows.Forms.CheckBox
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdAlla As System.Windows.Forms.Button
    Friend WithEvents cmdLeft As System.Windows.Forms.Button
    Friend WithEvents cmdRight As System.Windows.Forms.Button
    Friend WithEvents cmdCopy As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Process1 As System.Diagnostics.Process
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbChar As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkShowDetails As System.Windows.Forms.CheckBox
    Friend WithEvents cmdAbout As System.Windows.Forms.Button
    Friend WithEvents ToListGrid As System.Windows.Forms.DataGridView
    Friend WithEvents lblMoveRowUp As System.Windows.Forms.Label
    Friend WithEvents cmdMoveRowUp As System.Windows.Forms.Button
    Friend WithEvents lblMoveRowDown As System.Windows.Forms.Label
    Friend WithEvents cmdMoveRowDown As System.Windows.Forms.Button
    Friend WithEvents cmdAllowMove As System.Windows.Forms.Button
    Friend WithEvents txtProgress As System.Windows.Forms.TextBox
    Friend WithEvents cmbTextCatalog_Filename As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents grpAdvanced2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtEXIFdetails As System.Windows.Forms.TextBox
    Friend WithEvents chkDateAdjust As System.Windows.Forms.CheckBox
    Friend WithEvents OrigName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FullName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EXIFdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkTimeAdjust As System.Windows.Forms.CheckBox
    Friend WithEvents lblTimeAdjustHour As System.Windows.Forms.Label
    Friend WithEvents lblTimeAdjustMin As System.Windows.Forms.Label
    Friend WithEvents lblTimeAdjustSec As System.Windows.Forms.Label
    Friend WithEvents txtTimeAdjustSec As System.Windows.Forms.TextBox
    Friend WithEvents txtTimeAdjustMin As System.Windows.Forms.TextBox
    Friend WithEvents txtTimeAdjustHour As System.Windows.Forms.TextBox
    Friend WithEvents txtDateAdjustDays As System.Windows.Forms.TextBox
    Friend WithEvents txtDateAdjustMonths As System.Windows.Forms.TextBox
    Friend WithEvents txtDateAdjustYears As System.Windows.Forms.TextBox
    Friend WithEvents lblDateAdjustYears As System.Windows.Forms.Label
    Friend WithEvents lblDateAdjustDays As System.Windows.Forms.Label
    Friend WithEvents lblDateAdjustMonths As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdSource As System.Windows.Forms.Button
    Friend WithEvents cmdTarget As System.Windows.Forms.Button
    Friend WithEvents cmdShowWizard As System.Windows.Forms.Button
    Friend WithEvents txt1 As System.Windows.Forms.RichTextBox
    Friend WithEvents btnExitWiz As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents txt5 As System.Windows.Forms.RichTextBox
    Friend WithEvents txt4 As System.Windows.Forms.RichTextBox
    Friend WithEvents txt3 As System.Windows.Forms.RichTextBox
    Friend WithEvents txt2 As System.Windows.Forms.RichTextBox
    Friend WithEvents cmbTarget As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSource As System.Windows.Forms.ComboBox
    Friend WithEvents txt6 As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdShowFull As System.Windows.Forms.Button
End Class
