<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportTitles
    Inherits System.Windows.Forms.Form

    'Dispose overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rbAll As System.Windows.Forms.RadioButton
    Friend WithEvents txtFilterText As System.Windows.Forms.TextBox
    Friend WithEvents cboField As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rbFilter As System.Windows.Forms.RadioButton
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbDateFilter As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ddlType As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cbClearCurrentList As System.Windows.Forms.CheckBox
    Friend WithEvents cbSubFolders As System.Windows.Forms.CheckBox
    Friend WithEvents cbAutoConvertUnderscores As System.Windows.Forms.CheckBox
    Friend WithEvents cbAutoCapitalize As System.Windows.Forms.CheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmImportTitles))
        Me.rbAll = New System.Windows.Forms.RadioButton
        Me.rbFilter = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboField = New System.Windows.Forms.ComboBox
        Me.txtFilterText = New System.Windows.Forms.TextBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.rbDateFilter = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ddlType = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbSubFolders = New System.Windows.Forms.CheckBox
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.lblPath = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cbAutoCapitalize = New System.Windows.Forms.CheckBox
        Me.cbAutoConvertUnderscores = New System.Windows.Forms.CheckBox
        Me.cbClearCurrentList = New System.Windows.Forms.CheckBox
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'rbAll
        '
        Me.rbAll.Checked = True
        Me.rbAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbAll.Location = New System.Drawing.Point(24, 16)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(160, 24)
        Me.rbAll.TabIndex = 0
        Me.rbAll.TabStop = True
        Me.rbAll.Text = "Import ALL Files"
        '
        'rbFilter
        '
        Me.rbFilter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbFilter.Location = New System.Drawing.Point(24, 40)
        Me.rbFilter.Name = "rbFilter"
        Me.rbFilter.Size = New System.Drawing.Size(144, 24)
        Me.rbFilter.TabIndex = 1
        Me.rbFilter.Text = "Files that contain the word"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(384, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "field"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(280, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "in the"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboField
        '
        Me.cboField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboField.Enabled = False
        Me.cboField.Items.AddRange(New Object() {"Title", "Artist", "Disc"})
        Me.cboField.Location = New System.Drawing.Point(320, 40)
        Me.cboField.Name = "cboField"
        Me.cboField.Size = New System.Drawing.Size(64, 21)
        Me.cboField.TabIndex = 2
        '
        'txtFilterText
        '
        Me.txtFilterText.Enabled = False
        Me.txtFilterText.Location = New System.Drawing.Point(168, 40)
        Me.txtFilterText.Name = "txtFilterText"
        Me.txtFilterText.Size = New System.Drawing.Size(112, 20)
        Me.txtFilterText.TabIndex = 0
        Me.txtFilterText.Text = ""
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCancel.Location = New System.Drawing.Point(352, 360)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdOK
        '
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdOK.Location = New System.Drawing.Point(272, 360)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Text = "&Import"
        '
        'dtpDate
        '
        Me.dtpDate.Enabled = False
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDate.Location = New System.Drawing.Point(152, 64)
        Me.dtpDate.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(104, 20)
        Me.dtpDate.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(256, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "(for creating updates list)"
        '
        'rbDateFilter
        '
        Me.rbDateFilter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbDateFilter.Location = New System.Drawing.Point(24, 64)
        Me.rbDateFilter.Name = "rbDateFilter"
        Me.rbDateFilter.Size = New System.Drawing.Size(128, 24)
        Me.rbDateFilter.TabIndex = 9
        Me.rbDateFilter.Text = "Files Dated on or after"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ddlType)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(8, 88)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(424, 48)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "File Name Format of Music Files"
        '
        'ddlType
        '
        Me.ddlType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddlType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlType.Items.AddRange(New Object() {"MP3+G Karaoke Baltimore Format ( Title - Artist DiscID )", "MP3+G Karaoke Standard Format ( DiscID - Artist - Title )", "MP3 Music Standard Format ( Artist - Title )"})
        Me.ddlType.Location = New System.Drawing.Point(8, 16)
        Me.ddlType.Name = "ddlType"
        Me.ddlType.Size = New System.Drawing.Size(408, 21)
        Me.ddlType.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbSubFolders)
        Me.GroupBox1.Controls.Add(Me.cmdBrowse)
        Me.GroupBox1.Controls.Add(Me.lblPath)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(424, 72)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Location of Music Files"
        '
        'cbSubFolders
        '
        Me.cbSubFolders.Checked = True
        Me.cbSubFolders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSubFolders.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbSubFolders.Location = New System.Drawing.Point(24, 50)
        Me.cbSubFolders.Name = "cbSubFolders"
        Me.cbSubFolders.Size = New System.Drawing.Size(128, 16)
        Me.cbSubFolders.TabIndex = 2
        Me.cbSubFolders.Text = "Include Sub Folders"
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdBrowse.Location = New System.Drawing.Point(360, 45)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(56, 24)
        Me.cmdBrowse.TabIndex = 1
        Me.cmdBrowse.Text = "Select"
        '
        'lblPath
        '
        Me.lblPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPath.Location = New System.Drawing.Point(8, 16)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(408, 29)
        Me.lblPath.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbDateFilter)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.rbFilter)
        Me.GroupBox2.Controls.Add(Me.dtpDate)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.rbAll)
        Me.GroupBox2.Controls.Add(Me.cboField)
        Me.GroupBox2.Controls.Add(Me.txtFilterText)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(8, 144)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(424, 96)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Import Filter"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cbAutoCapitalize)
        Me.GroupBox4.Controls.Add(Me.cbAutoConvertUnderscores)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(8, 248)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(424, 64)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Auto Correction (does not change actual file name)"
        '
        'cbAutoCapitalize
        '
        Me.cbAutoCapitalize.Checked = True
        Me.cbAutoCapitalize.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAutoCapitalize.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbAutoCapitalize.Location = New System.Drawing.Point(24, 40)
        Me.cbAutoCapitalize.Name = "cbAutoCapitalize"
        Me.cbAutoCapitalize.Size = New System.Drawing.Size(392, 16)
        Me.cbAutoCapitalize.TabIndex = 2
        Me.cbAutoCapitalize.Text = "Auto Capitalize (Example:   mcgraw, tim   to   McGraw, Tim )"
        '
        'cbAutoConvertUnderscores
        '
        Me.cbAutoConvertUnderscores.Checked = True
        Me.cbAutoConvertUnderscores.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAutoConvertUnderscores.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbAutoConvertUnderscores.Location = New System.Drawing.Point(24, 16)
        Me.cbAutoConvertUnderscores.Name = "cbAutoConvertUnderscores"
        Me.cbAutoConvertUnderscores.Size = New System.Drawing.Size(392, 24)
        Me.cbAutoConvertUnderscores.TabIndex = 1
        Me.cbAutoConvertUnderscores.Text = "Convert Underscores to Spaces (Example:   xx_-_xx_xx   to   xx - xx xx )"
        '
        'cbClearCurrentList
        '
        Me.cbClearCurrentList.Checked = True
        Me.cbClearCurrentList.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbClearCurrentList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbClearCurrentList.Location = New System.Drawing.Point(32, 328)
        Me.cbClearCurrentList.Name = "cbClearCurrentList"
        Me.cbClearCurrentList.Size = New System.Drawing.Size(392, 24)
        Me.cbClearCurrentList.TabIndex = 0
        Me.cbClearCurrentList.Text = "Clear existing songs database before import (uncheck to append)"
        '
        'frmImportTitles
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(442, 392)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cbClearCurrentList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportTitles"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Import Titles"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
