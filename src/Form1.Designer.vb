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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.btnSelectFolder = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.txtStableTime = New System.Windows.Forms.NumericUpDown()
        Me.lblStableTime = New System.Windows.Forms.Label()
        Me.lblPrintCopies = New System.Windows.Forms.Label()
        Me.txtPrintCopies = New System.Windows.Forms.NumericUpDown()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.FileSystemWatcher1 = New System.IO.FileSystemWatcher()
        Me.lstLog = New System.Windows.Forms.ListBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.btnSelectPrinter = New System.Windows.Forms.Button()
        Me.txtPrinter = New System.Windows.Forms.TextBox()
        Me.grpPrintOptions = New System.Windows.Forms.GroupBox()
        Me.txtBorder = New System.Windows.Forms.NumericUpDown()
        Me.optCenter = New System.Windows.Forms.RadioButton()
        Me.optFit = New System.Windows.Forms.RadioButton()
        Me.optFill = New System.Windows.Forms.RadioButton()
        Me.datagridImages = New System.Windows.Forms.DataGridView()
        Me.colTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPath = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrinted = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.FileName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtMinWaitTime = New System.Windows.Forms.NumericUpDown()
        Me.lblValrato = New System.Windows.Forms.Label()
        Me.txtCopyTo = New System.Windows.Forms.TextBox()
        Me.btnCopyTo = New System.Windows.Forms.Button()
        Me.grpDestination = New System.Windows.Forms.GroupBox()
        Me.txtDebug = New System.Windows.Forms.TextBox()
        Me.txtResizePx = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbPrint = New System.Windows.Forms.CheckBox()
        Me.CopyToRed = New System.Windows.Forms.PictureBox()
        Me.cbCopy = New System.Windows.Forms.CheckBox()
        Me.CopyToGreen = New System.Windows.Forms.PictureBox()
        Me.chkResize = New System.Windows.Forms.CheckBox()
        Me.PrinterGreen = New System.Windows.Forms.PictureBox()
        Me.ValratoOK = New System.Windows.Forms.CheckBox()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.txtPrefix = New System.Windows.Forms.TextBox()
        Me.txtSuffix = New System.Windows.Forms.TextBox()
        Me.lblPrefix = New System.Windows.Forms.Label()
        Me.lblSuffix = New System.Windows.Forms.Label()
        Me.optPrefix = New System.Windows.Forms.GroupBox()
        Me.chkPrefix = New System.Windows.Forms.CheckBox()
        Me.WatchRed = New System.Windows.Forms.PictureBox()
        Me.PrinterRed = New System.Windows.Forms.PictureBox()
        Me.WatchGreen = New System.Windows.Forms.PictureBox()
        CType(Me.txtStableTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrintCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.grpPrintOptions.SuspendLayout()
        CType(Me.txtBorder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.datagridImages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMinWaitTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDestination.SuspendLayout()
        CType(Me.txtResizePx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CopyToRed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CopyToGreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrinterGreen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.optPrefix.SuspendLayout()
        CType(Me.WatchRed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrinterRed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WatchGreen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtFolder
        '
        Me.txtFolder.Enabled = False
        Me.txtFolder.Location = New System.Drawing.Point(183, 51)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.Size = New System.Drawing.Size(437, 20)
        Me.txtFolder.TabIndex = 0
        '
        'btnSelectFolder
        '
        Me.btnSelectFolder.Enabled = False
        Me.btnSelectFolder.Location = New System.Drawing.Point(27, 51)
        Me.btnSelectFolder.Name = "btnSelectFolder"
        Me.btnSelectFolder.Size = New System.Drawing.Size(150, 20)
        Me.btnSelectFolder.TabIndex = 1
        Me.btnSelectFolder.Text = "Folder to Watch"
        Me.btnSelectFolder.UseVisualStyleBackColor = True
        '
        'txtStableTime
        '
        Me.txtStableTime.Location = New System.Drawing.Point(575, 394)
        Me.txtStableTime.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.txtStableTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtStableTime.Name = "txtStableTime"
        Me.txtStableTime.Size = New System.Drawing.Size(53, 20)
        Me.txtStableTime.TabIndex = 2
        Me.txtStableTime.Value = New Decimal(New Integer() {2, 0, 0, 0})
        Me.txtStableTime.Visible = False
        '
        'lblStableTime
        '
        Me.lblStableTime.AutoSize = True
        Me.lblStableTime.Location = New System.Drawing.Point(444, 396)
        Me.lblStableTime.Name = "lblStableTime"
        Me.lblStableTime.Size = New System.Drawing.Size(125, 13)
        Me.lblStableTime.TabIndex = 3
        Me.lblStableTime.Text = "Stable Time (in Seconds)"
        Me.lblStableTime.Visible = False
        '
        'lblPrintCopies
        '
        Me.lblPrintCopies.AutoSize = True
        Me.lblPrintCopies.Location = New System.Drawing.Point(385, 39)
        Me.lblPrintCopies.Name = "lblPrintCopies"
        Me.lblPrintCopies.Size = New System.Drawing.Size(63, 13)
        Me.lblPrintCopies.TabIndex = 5
        Me.lblPrintCopies.Text = "Print Copies"
        '
        'txtPrintCopies
        '
        Me.txtPrintCopies.Location = New System.Drawing.Point(454, 37)
        Me.txtPrintCopies.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtPrintCopies.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPrintCopies.Name = "txtPrintCopies"
        Me.txtPrintCopies.Size = New System.Drawing.Size(53, 20)
        Me.txtPrintCopies.TabIndex = 4
        Me.txtPrintCopies.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(27, 91)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(49, 25)
        Me.btnPrint.TabIndex = 6
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.btnPrint.Visible = False
        '
        'FileSystemWatcher1
        '
        Me.FileSystemWatcher1.EnableRaisingEvents = True
        Me.FileSystemWatcher1.NotifyFilter = CType((((((System.IO.NotifyFilters.FileName Or System.IO.NotifyFilters.DirectoryName) _
            Or System.IO.NotifyFilters.Size) _
            Or System.IO.NotifyFilters.LastWrite) _
            Or System.IO.NotifyFilters.LastAccess) _
            Or System.IO.NotifyFilters.CreationTime), System.IO.NotifyFilters)
        Me.FileSystemWatcher1.SynchronizingObject = Me
        '
        'lstLog
        '
        Me.lstLog.FormattingEnabled = True
        Me.lstLog.Location = New System.Drawing.Point(18, 371)
        Me.lstLog.Name = "lstLog"
        Me.lstLog.Size = New System.Drawing.Size(636, 186)
        Me.lstLog.TabIndex = 7
        Me.lstLog.Visible = False
        '
        'PrintDocument1
        '
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.HelpToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(664, 24)
        Me.MenuStrip1.TabIndex = 9
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripSeparator, Me.toolStripSeparator1, Me.PrintToolStripMenuItem, Me.toolStripSeparator2, Me.ExitToolStripMenuItem1})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem1.Text = "&File"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(180, 6)
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(180, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.PrintToolStripMenuItem.Text = "&Printer Setup"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(180, 6)
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(183, 22)
        Me.ExitToolStripMenuItem1.Text = "E&xit"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.SearchToolStripMenuItem, Me.toolStripSeparator5, Me.AboutToolStripMenuItem1})
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem1.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        Me.ContentsToolStripMenuItem.Visible = False
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.IndexToolStripMenuItem.Text = "&Index"
        Me.IndexToolStripMenuItem.Visible = False
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.SearchToolStripMenuItem.Text = "&Search"
        Me.SearchToolStripMenuItem.Visible = False
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(119, 6)
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(122, 22)
        Me.AboutToolStripMenuItem1.Text = "&About..."
        '
        'PrintDialog1
        '
        Me.PrintDialog1.AllowPrintToFile = False
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.ShowNetwork = False
        '
        'PageSetupDialog1
        '
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'btnSelectPrinter
        '
        Me.btnSelectPrinter.Enabled = False
        Me.btnSelectPrinter.Location = New System.Drawing.Point(69, 244)
        Me.btnSelectPrinter.Name = "btnSelectPrinter"
        Me.btnSelectPrinter.Size = New System.Drawing.Size(108, 20)
        Me.btnSelectPrinter.TabIndex = 12
        Me.btnSelectPrinter.Text = "Print to.."
        Me.btnSelectPrinter.UseVisualStyleBackColor = True
        '
        'txtPrinter
        '
        Me.txtPrinter.Enabled = False
        Me.txtPrinter.Location = New System.Drawing.Point(183, 244)
        Me.txtPrinter.Name = "txtPrinter"
        Me.txtPrinter.Size = New System.Drawing.Size(437, 20)
        Me.txtPrinter.TabIndex = 16
        '
        'grpPrintOptions
        '
        Me.grpPrintOptions.Controls.Add(Me.txtPrintCopies)
        Me.grpPrintOptions.Controls.Add(Me.lblPrintCopies)
        Me.grpPrintOptions.Controls.Add(Me.txtBorder)
        Me.grpPrintOptions.Controls.Add(Me.optCenter)
        Me.grpPrintOptions.Controls.Add(Me.optFit)
        Me.grpPrintOptions.Controls.Add(Me.optFill)
        Me.grpPrintOptions.Location = New System.Drawing.Point(51, 143)
        Me.grpPrintOptions.Name = "grpPrintOptions"
        Me.grpPrintOptions.Size = New System.Drawing.Size(565, 71)
        Me.grpPrintOptions.TabIndex = 18
        Me.grpPrintOptions.TabStop = False
        Me.grpPrintOptions.Text = "Print Options"
        '
        'txtBorder
        '
        Me.txtBorder.Enabled = False
        Me.txtBorder.Location = New System.Drawing.Point(299, 37)
        Me.txtBorder.Name = "txtBorder"
        Me.txtBorder.Size = New System.Drawing.Size(53, 20)
        Me.txtBorder.TabIndex = 5
        '
        'optCenter
        '
        Me.optCenter.AutoSize = True
        Me.optCenter.Location = New System.Drawing.Point(181, 37)
        Me.optCenter.Name = "optCenter"
        Me.optCenter.Size = New System.Drawing.Size(112, 17)
        Me.optCenter.TabIndex = 2
        Me.optCenter.TabStop = True
        Me.optCenter.Text = "Center with Border"
        Me.optCenter.UseVisualStyleBackColor = True
        '
        'optFit
        '
        Me.optFit.AutoSize = True
        Me.optFit.Location = New System.Drawing.Point(97, 37)
        Me.optFit.Name = "optFit"
        Me.optFit.Size = New System.Drawing.Size(76, 17)
        Me.optFit.TabIndex = 1
        Me.optFit.TabStop = True
        Me.optFit.Text = "Fit to Page"
        Me.optFit.UseVisualStyleBackColor = True
        '
        'optFill
        '
        Me.optFill.AutoSize = True
        Me.optFill.Checked = True
        Me.optFill.Location = New System.Drawing.Point(17, 36)
        Me.optFill.Name = "optFill"
        Me.optFill.Size = New System.Drawing.Size(65, 17)
        Me.optFill.TabIndex = 0
        Me.optFill.TabStop = True
        Me.optFill.Text = "Fill Page"
        Me.optFill.UseVisualStyleBackColor = True
        '
        'datagridImages
        '
        Me.datagridImages.AllowUserToAddRows = False
        Me.datagridImages.AllowUserToDeleteRows = False
        Me.datagridImages.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagridImages.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colTime, Me.colPath, Me.colPrinted, Me.FileName})
        Me.datagridImages.Location = New System.Drawing.Point(69, 453)
        Me.datagridImages.Name = "datagridImages"
        Me.datagridImages.Size = New System.Drawing.Size(507, 97)
        Me.datagridImages.TabIndex = 23
        Me.datagridImages.Visible = False
        '
        'colTime
        '
        Me.colTime.HeaderText = "Time"
        Me.colTime.Name = "colTime"
        Me.colTime.ReadOnly = True
        '
        'colPath
        '
        Me.colPath.HeaderText = "Path"
        Me.colPath.Name = "colPath"
        Me.colPath.ReadOnly = True
        '
        'colPrinted
        '
        Me.colPrinted.HeaderText = "Printed"
        Me.colPrinted.Name = "colPrinted"
        '
        'FileName
        '
        Me.FileName.HeaderText = "FileName"
        Me.FileName.Name = "FileName"
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(248, 396)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Min Wait (in Seconds)"
        Me.Label1.Visible = False
        '
        'txtMinWaitTime
        '
        Me.txtMinWaitTime.Location = New System.Drawing.Point(365, 394)
        Me.txtMinWaitTime.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.txtMinWaitTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtMinWaitTime.Name = "txtMinWaitTime"
        Me.txtMinWaitTime.Size = New System.Drawing.Size(53, 20)
        Me.txtMinWaitTime.TabIndex = 27
        Me.txtMinWaitTime.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtMinWaitTime.Visible = False
        '
        'lblValrato
        '
        Me.lblValrato.AutoSize = True
        Me.lblValrato.Font = New System.Drawing.Font("Arial Rounded MT Bold", 30.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValrato.ForeColor = System.Drawing.Color.Red
        Me.lblValrato.Location = New System.Drawing.Point(135, 409)
        Me.lblValrato.Name = "lblValrato"
        Me.lblValrato.Size = New System.Drawing.Size(338, 46)
        Me.lblValrato.TabIndex = 34
        Me.lblValrato.Text = "DEMO VERSION"
        Me.lblValrato.Visible = False
        '
        'txtCopyTo
        '
        Me.txtCopyTo.Enabled = False
        Me.txtCopyTo.Location = New System.Drawing.Point(183, 171)
        Me.txtCopyTo.Name = "txtCopyTo"
        Me.txtCopyTo.Size = New System.Drawing.Size(437, 20)
        Me.txtCopyTo.TabIndex = 36
        '
        'btnCopyTo
        '
        Me.btnCopyTo.Enabled = False
        Me.btnCopyTo.Location = New System.Drawing.Point(69, 171)
        Me.btnCopyTo.Name = "btnCopyTo"
        Me.btnCopyTo.Size = New System.Drawing.Size(108, 20)
        Me.btnCopyTo.TabIndex = 35
        Me.btnCopyTo.Text = "Copy to.."
        Me.btnCopyTo.UseVisualStyleBackColor = True
        '
        'grpDestination
        '
        Me.grpDestination.Controls.Add(Me.txtDebug)
        Me.grpDestination.Controls.Add(Me.txtResizePx)
        Me.grpDestination.Controls.Add(Me.Label2)
        Me.grpDestination.Controls.Add(Me.cbPrint)
        Me.grpDestination.Controls.Add(Me.CopyToRed)
        Me.grpDestination.Controls.Add(Me.cbCopy)
        Me.grpDestination.Controls.Add(Me.CopyToGreen)
        Me.grpDestination.Controls.Add(Me.chkResize)
        Me.grpDestination.Controls.Add(Me.PrinterGreen)
        Me.grpDestination.Controls.Add(Me.grpPrintOptions)
        Me.grpDestination.Location = New System.Drawing.Point(18, 145)
        Me.grpDestination.Name = "grpDestination"
        Me.grpDestination.Size = New System.Drawing.Size(636, 220)
        Me.grpDestination.TabIndex = 39
        Me.grpDestination.TabStop = False
        Me.grpDestination.Text = "Options"
        '
        'txtDebug
        '
        Me.txtDebug.Location = New System.Drawing.Point(225, 125)
        Me.txtDebug.Name = "txtDebug"
        Me.txtDebug.Size = New System.Drawing.Size(333, 20)
        Me.txtDebug.TabIndex = 46
        Me.txtDebug.Visible = False
        '
        'txtResizePx
        '
        Me.txtResizePx.Location = New System.Drawing.Point(268, 58)
        Me.txtResizePx.Maximum = New Decimal(New Integer() {4000, 0, 0, 0})
        Me.txtResizePx.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtResizePx.Name = "txtResizePx"
        Me.txtResizePx.Size = New System.Drawing.Size(57, 20)
        Me.txtResizePx.TabIndex = 49
        Me.txtResizePx.Value = New Decimal(New Integer() {600, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(331, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 13)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "px"
        '
        'cbPrint
        '
        Me.cbPrint.AutoSize = True
        Me.cbPrint.Location = New System.Drawing.Point(19, 101)
        Me.cbPrint.Name = "cbPrint"
        Me.cbPrint.Size = New System.Drawing.Size(15, 14)
        Me.cbPrint.TabIndex = 46
        Me.cbPrint.UseVisualStyleBackColor = True
        '
        'CopyToRed
        '
        Me.CopyToRed.Image = My.Resources.Resources.red
        Me.CopyToRed.Location = New System.Drawing.Point(608, 25)
        Me.CopyToRed.Name = "CopyToRed"
        Me.CopyToRed.Size = New System.Drawing.Size(20, 20)
        Me.CopyToRed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.CopyToRed.TabIndex = 38
        Me.CopyToRed.TabStop = False
        '
        'cbCopy
        '
        Me.cbCopy.AutoSize = True
        Me.cbCopy.Location = New System.Drawing.Point(19, 29)
        Me.cbCopy.Name = "cbCopy"
        Me.cbCopy.Size = New System.Drawing.Size(15, 14)
        Me.cbCopy.TabIndex = 42
        Me.cbCopy.UseVisualStyleBackColor = True
        '
        'CopyToGreen
        '
        Me.CopyToGreen.Image = My.Resources.Resources.green2
        Me.CopyToGreen.Location = New System.Drawing.Point(608, 25)
        Me.CopyToGreen.Name = "CopyToGreen"
        Me.CopyToGreen.Size = New System.Drawing.Size(20, 20)
        Me.CopyToGreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.CopyToGreen.TabIndex = 37
        Me.CopyToGreen.TabStop = False
        Me.CopyToGreen.Visible = False
        '
        'chkResize
        '
        Me.chkResize.AutoSize = True
        Me.chkResize.Checked = True
        Me.chkResize.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkResize.Location = New System.Drawing.Point(168, 59)
        Me.chkResize.Name = "chkResize"
        Me.chkResize.Size = New System.Drawing.Size(90, 17)
        Me.chkResize.TabIndex = 41
        Me.chkResize.Text = "Resize Image"
        Me.chkResize.UseVisualStyleBackColor = True
        '
        'PrinterGreen
        '
        Me.PrinterGreen.Image = My.Resources.Resources.green2
        Me.PrinterGreen.Location = New System.Drawing.Point(608, 98)
        Me.PrinterGreen.Name = "PrinterGreen"
        Me.PrinterGreen.Size = New System.Drawing.Size(20, 20)
        Me.PrinterGreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PrinterGreen.TabIndex = 32
        Me.PrinterGreen.TabStop = False
        Me.PrinterGreen.Visible = False
        '
        'ValratoOK
        '
        Me.ValratoOK.AutoSize = True
        Me.ValratoOK.Location = New System.Drawing.Point(88, 91)
        Me.ValratoOK.Name = "ValratoOK"
        Me.ValratoOK.Size = New System.Drawing.Size(63, 17)
        Me.ValratoOK.TabIndex = 40
        Me.ValratoOK.Text = "ValratoOK"
        Me.ValratoOK.UseVisualStyleBackColor = True
        Me.ValratoOK.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 5000
        '
        'txtPrefix
        '
        Me.txtPrefix.Enabled = False
        Me.txtPrefix.Location = New System.Drawing.Point(219, 17)
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.Size = New System.Drawing.Size(62, 20)
        Me.txtPrefix.TabIndex = 41
        '
        'txtSuffix
        '
        Me.txtSuffix.Enabled = False
        Me.txtSuffix.Location = New System.Drawing.Point(346, 17)
        Me.txtSuffix.Name = "txtSuffix"
        Me.txtSuffix.Size = New System.Drawing.Size(63, 20)
        Me.txtSuffix.TabIndex = 42
        '
        'lblPrefix
        '
        Me.lblPrefix.AutoSize = True
        Me.lblPrefix.Location = New System.Drawing.Point(180, 20)
        Me.lblPrefix.Name = "lblPrefix"
        Me.lblPrefix.Size = New System.Drawing.Size(33, 13)
        Me.lblPrefix.TabIndex = 43
        Me.lblPrefix.Text = "Prefix"
        '
        'lblSuffix
        '
        Me.lblSuffix.AutoSize = True
        Me.lblSuffix.Location = New System.Drawing.Point(303, 20)
        Me.lblSuffix.Name = "lblSuffix"
        Me.lblSuffix.Size = New System.Drawing.Size(33, 13)
        Me.lblSuffix.TabIndex = 44
        Me.lblSuffix.Text = "Suffix"
        '
        'optPrefix
        '
        Me.optPrefix.Controls.Add(Me.chkPrefix)
        Me.optPrefix.Controls.Add(Me.lblSuffix)
        Me.optPrefix.Controls.Add(Me.lblPrefix)
        Me.optPrefix.Controls.Add(Me.txtSuffix)
        Me.optPrefix.Controls.Add(Me.txtPrefix)
        Me.optPrefix.Location = New System.Drawing.Point(186, 91)
        Me.optPrefix.Name = "optPrefix"
        Me.optPrefix.Size = New System.Drawing.Size(431, 48)
        Me.optPrefix.TabIndex = 45
        Me.optPrefix.TabStop = False
        '
        'chkPrefix
        '
        Me.chkPrefix.AutoSize = True
        Me.chkPrefix.Location = New System.Drawing.Point(20, 19)
        Me.chkPrefix.Name = "chkPrefix"
        Me.chkPrefix.Size = New System.Drawing.Size(120, 17)
        Me.chkPrefix.TabIndex = 45
        Me.chkPrefix.Text = "File Name Matching"
        Me.chkPrefix.UseVisualStyleBackColor = True
        '
        'WatchRed
        '
        Me.WatchRed.Image = My.Resources.Resources.red
        Me.WatchRed.Location = New System.Drawing.Point(626, 51)
        Me.WatchRed.Name = "WatchRed"
        Me.WatchRed.Size = New System.Drawing.Size(20, 20)
        Me.WatchRed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.WatchRed.TabIndex = 31
        Me.WatchRed.TabStop = False
        '
        'PrinterRed
        '
        Me.PrinterRed.Image = My.Resources.Resources.red
        Me.PrinterRed.Location = New System.Drawing.Point(626, 244)
        Me.PrinterRed.Name = "PrinterRed"
        Me.PrinterRed.Size = New System.Drawing.Size(20, 20)
        Me.PrinterRed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PrinterRed.TabIndex = 33
        Me.PrinterRed.TabStop = False
        '
        'WatchGreen
        '
        Me.WatchGreen.Image = My.Resources.Resources.green2
        Me.WatchGreen.Location = New System.Drawing.Point(626, 51)
        Me.WatchGreen.Name = "WatchGreen"
        Me.WatchGreen.Size = New System.Drawing.Size(20, 20)
        Me.WatchGreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.WatchGreen.TabIndex = 30
        Me.WatchGreen.TabStop = False
        Me.WatchGreen.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 569)
        Me.Controls.Add(Me.optPrefix)
        Me.Controls.Add(Me.WatchRed)
        Me.Controls.Add(Me.PrinterRed)
        Me.Controls.Add(Me.lblValrato)
        Me.Controls.Add(Me.txtCopyTo)
        Me.Controls.Add(Me.ValratoOK)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnCopyTo)
        Me.Controls.Add(Me.WatchGreen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtMinWaitTime)
        Me.Controls.Add(Me.datagridImages)
        Me.Controls.Add(Me.txtPrinter)
        Me.Controls.Add(Me.btnSelectPrinter)
        Me.Controls.Add(Me.lblStableTime)
        Me.Controls.Add(Me.txtStableTime)
        Me.Controls.Add(Me.btnSelectFolder)
        Me.Controls.Add(Me.txtFolder)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.grpDestination)
        Me.Controls.Add(Me.lstLog)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "DalvoNor - Hot Folder 2.1"
        CType(Me.txtStableTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrintCopies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.grpPrintOptions.ResumeLayout(False)
        Me.grpPrintOptions.PerformLayout()
        CType(Me.txtBorder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.datagridImages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMinWaitTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDestination.ResumeLayout(False)
        Me.grpDestination.PerformLayout()
        CType(Me.txtResizePx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CopyToRed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CopyToGreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrinterGreen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.optPrefix.ResumeLayout(False)
        Me.optPrefix.PerformLayout()
        CType(Me.WatchRed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrinterRed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WatchGreen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectFolder As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtStableTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblStableTime As System.Windows.Forms.Label
    Friend WithEvents lblPrintCopies As System.Windows.Forms.Label
    Friend WithEvents txtPrintCopies As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents FileSystemWatcher1 As System.IO.FileSystemWatcher
    Friend WithEvents lstLog As System.Windows.Forms.ListBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents btnSelectPrinter As System.Windows.Forms.Button
    Friend WithEvents txtPrinter As System.Windows.Forms.TextBox
    Friend WithEvents grpPrintOptions As System.Windows.Forms.GroupBox
    Friend WithEvents optFill As System.Windows.Forms.RadioButton
    Friend WithEvents optCenter As System.Windows.Forms.RadioButton
    Friend WithEvents optFit As System.Windows.Forms.RadioButton
    Friend WithEvents datagridImages As System.Windows.Forms.DataGridView
    Friend WithEvents colTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrinted As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents txtBorder As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMinWaitTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents WatchGreen As System.Windows.Forms.PictureBox
    Friend WithEvents WatchRed As System.Windows.Forms.PictureBox
    Friend WithEvents PrinterRed As System.Windows.Forms.PictureBox
    Friend WithEvents PrinterGreen As System.Windows.Forms.PictureBox
    Friend WithEvents lblValrato As System.Windows.Forms.Label
    Friend WithEvents CopyToRed As System.Windows.Forms.PictureBox
    Friend WithEvents CopyToGreen As System.Windows.Forms.PictureBox
    Friend WithEvents txtCopyTo As System.Windows.Forms.TextBox
    Friend WithEvents btnCopyTo As System.Windows.Forms.Button
    Friend WithEvents grpDestination As System.Windows.Forms.GroupBox
    Friend WithEvents ValratoOK As System.Windows.Forms.CheckBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents FileName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkResize As System.Windows.Forms.CheckBox
    Friend WithEvents optPrefix As System.Windows.Forms.GroupBox
    Friend WithEvents lblSuffix As System.Windows.Forms.Label
    Friend WithEvents lblPrefix As System.Windows.Forms.Label
    Friend WithEvents txtSuffix As System.Windows.Forms.TextBox
    Friend WithEvents txtPrefix As System.Windows.Forms.TextBox
    Friend WithEvents chkPrefix As System.Windows.Forms.CheckBox
    Friend WithEvents cbPrint As System.Windows.Forms.CheckBox
    Friend WithEvents cbCopy As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtResizePx As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtDebug As System.Windows.Forms.TextBox

End Class
