<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1's default instance and Module1 as the program does, each test in a new
''' working folder with every navPanel item unchecked.
''' </summary>
Public MustInherit Class OEMizerTest
    Implements IDisposable
    Protected ReadOnly form As Form1 = OEMizer.My.MyProject.Forms.Form1
    Private ReadOnly work As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())

    Public Sub New()
        Directory.CreateDirectory(work)
        Directory.SetCurrentDirectory(work)
        For Each item As ListViewItem In form.navPanel.Items
            item.Checked = False
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Directory.Delete(work, True)
    End Sub

    ''' <summary>The text-only RGU with only the given navPanel item checked.</summary>
    Protected Function Preview(ByVal section As Integer) As String
        form.navPanel.Items(section).Checked = True
        compileRGU(True)
        Return File.ReadAllText("PersonalOEM-RGU.txt")
    End Function

    ''' <summary>The .rgu of a full build with only the given navPanel item checked.</summary>
    Protected Function Build(ByVal section As Integer) As String
        form.navPanel.Items(section).Checked = True
        compileRGU(False)
        Return File.ReadAllText("PersonalOEM/" + OEM_Guid + ".rgu")
    End Function
End Class
