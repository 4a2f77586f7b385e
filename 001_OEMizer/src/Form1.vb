''' <summary>
''' Holds the main window's event handlers. Loading calls parseIni, and closing calls saveSettings
''' only when the always-save menu item is checked. The two build buttons call compileRGU, with
''' False for a full package and True for a text preview. Selecting a navPanel item brings the
''' matching panel to the front, while the list buttons reach their ListView through listOf, the
''' first ListView under the clicked button's parent. readResource returns embedded template text by
''' name.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        parseIni()
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If AlwaysSaveSettingsOnExitToolStripMenuItem.Checked Then
            saveSettings()
        End If
    End Sub

    Private Sub SaveSettingsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveSettingsToolStripMenuItem.Click
        saveSettings()
    End Sub

    Private Sub createOEM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles createOEM.Click
        compileRGU(False)
    End Sub

    Private Sub createPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles createPreview.Click
        compileRGU(True)
    End Sub

    Private Sub navPanel_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles navPanel.SelectedIndexChanged
        ' One panel per navPanel item, in the same order.
        Dim sections() As Panel = {autorunPanel, calibrationPanel, ownerPanel, todayPanel, soundsPanel, buttonsPanel, btPanel, phonePanel, messagingPanel, internetPanel, powerPanel, oemInfoPanel, filesPanel, regPanel, emailPanel, exchangePanel, provPanel}
        ' The selection can be empty while it changes, so nothing is shown then; there are 17
        ' panels, so an index past 16 would throw.
        If navPanel.SelectedIndices.Count > 0 Then
            sections(navPanel.SelectedIndices(0)).BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires only when the value actually changes, so setting the box to its current
    ''' value keeps the current GUID.
    ''' </summary>
    Private Sub useFFF_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles useFFF.CheckedChanged
        ' The box decides the GUID of the next build, whether the user ticks it or parseIni does.
        OEM_Guid = GenerateGUID()
    End Sub

    Private Sub setTapDots_Click(ByVal sender As Object, ByVal e As EventArgs) Handles setTapDots.Click
        Using picker As New ColorDialog
            ' The dialog starts at the current colour, and only OK changes it.
            picker.Color = setTapDots.BackColor
            If picker.ShowDialog() = DialogResult.OK Then
                setTapDots.BackColor = picker.Color
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The one ListView in the panel of the clicked button.
    ''' </summary>
    Private Function listOf(ByVal button As Object) As ListView
        ' First throws when the parent has no ListView, so each handled button must sit in the
        ' same container as its list.
        Return CType(button, Control).Parent.Controls.OfType(Of ListView)().First()
    End Function

    Private Sub addRow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles addSpeedDial.Click, addPop.Click, addExchange.Click
        ' Asks for each column in turn; an empty first answer adds nothing.
        Dim list As ListView = listOf(sender)
        ' InputBox returns an empty string on Cancel, so cancelling the first prompt adds no row.
        Dim row As New ListViewItem(InputBox(list.Columns(0).Text, "Add"))
        If row.Text = "" Then
            Exit Sub
        End If
        ' One prompt per remaining column keeps the sub-item count equal to the column count; a
        ' cancelled later prompt still adds an empty sub-item.
        For i As Integer = 1 To list.Columns.Count - 1
            row.SubItems.Add(InputBox(list.Columns(i).Text, "Add " + row.Text))
        Next
        list.Items.Add(row)
    End Sub

    Private Sub removeRows_Click(ByVal sender As Object, ByVal e As EventArgs) Handles removeSpeedDial.Click, removePop.Click, removeExchange.Click, removeFile.Click, removeTdyItem.Click
        Dim list As ListView = listOf(sender)
        ' Removing an item shrinks SelectedItems, so the loop keeps taking index 0 instead of
        ' enumerating a collection it changes.
        While list.SelectedItems.Count > 0
            list.SelectedItems(0).Remove()
        End While
    End Sub

    Private Sub setSubItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles setSound.Click, setButtonProgram.Click
        ' The rows stay fixed; only the selected row's file or program changes.
        Dim list As ListView = listOf(sender)
        If list.SelectedItems.Count > 0 Then
            Dim row As ListViewItem = list.SelectedItems(0)
            ' The old value is the default answer, but Cancel returns an empty string and clears
            ' it.
            row.SubItems(1).Text = InputBox(list.Columns(1).Text, row.Text, row.SubItems(1).Text)
        End If
    End Sub

    Private Sub addTdyItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles addTdyItem.Click
        Dim key As String = InputBox("Key name under HKEY_LOCAL_MACHINE\Software\Microsoft\Today\Items", "Import Item")
        If key <> "" Then
            ' Imported keys are added unchecked and marked through Tag.
            tdyItems.Items.Add(key).Tag = "(Imported)"
        End If
    End Sub

    Private Sub addFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles addFile.Click
        Using chooser As New OpenFileDialog
            If chooser.ShowDialog() = DialogResult.OK Then
                Dim row As ListViewItem = filesList.Items.Add(IO.Path.GetFileName(chooser.FileName))
                row.SubItems.AddRange({"File", InputBox("Folder on the device", row.Text, "\Windows\")})
                ' Tag keeps the full local path, which a full build copies into the package under
                ' the row's name.
                row.Tag = chooser.FileName
            End If
        End Using
    End Sub

    Private Sub addShortcut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles addShortcut.Click
        Dim name As String = InputBox("Shortcut name", "Add Shortcut")
        If name <> "" Then
            Dim row As ListViewItem = filesList.Items.Add(name)
            row.SubItems.AddRange({"Shortcut", InputBox("Folder on the device", name, "\Windows\Start Menu\Programs")})
            ' Here Tag is the device path the shortcut points to, not a local file.
            row.Tag = InputBox("Target on the device", name, "\Windows\")
        End If
    End Sub

    ''' <summary>
    ''' The text of an embedded resource file, by its file name.
    ''' </summary>
    Public Function readResource(ByVal name As String) As String
        ' The name must match a manifest resource name exactly; if none matches,
        ' GetManifestResourceStream returns Nothing and the StreamReader constructor throws.
        Using reader As New IO.StreamReader(GetType(Form1).Assembly.GetManifestResourceStream(name))
            Return reader.ReadToEnd()
        End Using
    End Function
End Class
