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
        If navPanel.SelectedIndices.Count > 0 Then
            sections(navPanel.SelectedIndices(0)).BringToFront()
        End If
    End Sub

    Private Sub setTapDots_Click(ByVal sender As Object, ByVal e As EventArgs) Handles setTapDots.Click
        Using picker As New ColorDialog
            picker.Color = setTapDots.BackColor
            If picker.ShowDialog() = DialogResult.OK Then
                setTapDots.BackColor = picker.Color
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The text of an embedded resource file, by its file name.
    ''' </summary>
    Public Function readResource(ByVal name As String) As String
        Using reader As New IO.StreamReader(GetType(Form1).Assembly.GetManifestResourceStream(name))
            Return reader.ReadToEnd()
        End Using
    End Function
End Class
