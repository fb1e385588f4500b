Public Class frmImportTitles

  Private Sub frmImportTitles_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    If Registered = False Then cbClearCurrentList.Enabled = False   'If not registered, then disable auto clear current list
        '
        '   Init Preselection
        lblPath.Text = Config.ImportPath
        cbSubFolders.Checked = Config.ImportSubFolders
        ' The saved index follows the item order in ddlType, so reordering those items changes
        ' what stored settings mean; an index outside the list throws.
        ddlType.SelectedIndex = Config.ImportTitleFormat
        ' Checking one radio button unchecks the others, and its CheckedChanged handler enables
        ' the matching inputs, which start disabled.
        rbAll.Checked = Config.ImportAll
        rbFilter.Checked = Config.ImportFilter
        txtFilterText.Text = Config.ImportFilterSearchText
        ' The stored text must match a cboField item exactly.
        cboField.SelectedItem = Config.ImportFilterSearchField
        rbDateFilter.Checked = Config.ImportDateCheck
        ' The stored date must not be before dtpDate.MinDate, or this throws.
        dtpDate.Value = Config.ImportDateCheckMinDate
        cbAutoConvertUnderscores.Checked = Config.ImportAutoConvertUnderscores
        cbAutoCapitalize.Checked = Config.ImportAutoCapitalize
        ' This still loads the saved choice even when the box is disabled.
        cbClearCurrentList.Checked = Config.ImportClearCurrentList
    End Sub

    Private Sub rbFilter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFilter.CheckedChanged
        If rbFilter.Checked = True Then
            txtFilterText.Enabled = True
            cboField.Enabled = True
            txtFilterText.Focus()
        Else
            txtFilterText.Enabled = False
            cboField.Enabled = False
        End If
    End Sub
    Private Sub rbDateFilter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDateFilter.CheckedChanged
        If rbDateFilter.Checked = True Then
            dtpDate.Enabled = True
            dtpDate.Focus()
        Else
            dtpDate.Enabled = False
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If lblPath.Text = "" Then
            MsgBox("You must first select a folder.", MsgBoxStyle.Critical, "Human Error")
            Exit Sub
        End If
        '
        '   Save Preselection
        Config.ImportPath = lblPath.Text
        Config.ImportSubFolders = cbSubFolders.Checked
        Config.ImportTitleFormat = ddlType.SelectedIndex
        Config.ImportAll = rbAll.Checked
        Config.ImportFilter = rbFilter.Checked
        Config.ImportFilterSearchText = txtFilterText.Text
        Config.ImportFilterSearchField = cboField.SelectedItem
        Config.ImportDateCheck = rbDateFilter.Checked
        Config.ImportDateCheckMinDate = dtpDate.Value
        Config.ImportAutoConvertUnderscores = cbAutoConvertUnderscores.Checked
        Config.ImportAutoCapitalize = cbAutoCapitalize.Checked
        Config.ImportClearCurrentList = cbClearCurrentList.Checked
        SaveConfig()
        Me.Dispose()
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        FolderBrowserDialog1.ShowDialog()
        ' After Cancel, SelectedPath keeps the last choice, so only a never-chosen folder is
        ' empty.
        If FolderBrowserDialog1.SelectedPath = "" Then Exit Sub
        lblPath.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub GoForImport()

    End Sub

End Class
