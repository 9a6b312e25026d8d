Imports System.IO
Imports System.Reflection
Imports P2DViewer_Project_Maker
Imports Res = P2DViewer_Project_Maker.My.Resources.Resources

''' <summary>
''' Drives Form1's two project buttons through the real click path and checks the files each one
''' writes into a fresh temporary folder. Each test builds a new Form1 and an empty folder from
''' NewFolder, then calls Click. Click shows the form, starts a timer that answers the folder dialog
''' and reads the message box, and performs the click. The tests then compare the written files byte
''' for byte with the embedded resources and check the message that Click returned.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' Clicks the button as a user does and answers the modal dialogs from a timer: the folder
    ''' dialog gets the new temporary folder (OK) or is cancelled, and the message box is read and
    ''' closed. Returns the message shown, or Nothing when none was shown.
    ''' </summary>
    Private Function Click(button As Button, dialog As FolderBrowserDialog, folder As String, accept As Boolean) As String
        Dim form As Form = button.FindForm()
        Dim message As String = Nothing
        ' A Windows Forms timer keeps ticking while PerformClick is blocked, because the modal
        ' dialog runs its own message loop.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                For Each open As Form In Application.OpenForms
                    If open Is form Then Continue For
                    ' A form with a private msgbox_text field is taken as the message box, and any
                    ' other extra form is taken as the folder dialog.
                    Dim text = open.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                    If text IsNot Nothing Then
                        message = CStr(text.GetValue(open))
                        open.Close()
                    ElseIf accept Then
                        dialog.SelectedPath = folder
                        open.DialogResult = DialogResult.OK
                    Else
                        open.DialogResult = DialogResult.Cancel
                    End If
                    ' Only one dialog is handled per tick, so a message box that follows the
                    ' folder dialog is answered on a later tick.
                    Exit For
                Next
            End Sub
        ' PerformClick raises Click only when the button can be selected, and that needs its form
        ' to be visible.
        form.Show()
        timer.Start()
        Try
            button.PerformClick()
        Finally
            ' Because this is in Finally, the timer stops and the form closes even when the click
            ' throws, so no tick outlives the test.
            timer.Stop()
            form.Close()
        End Try
        Return message
    End Function

    Private Function NewFolder() As String
        ' The random name gives each test its own empty folder, and the cancel test relies on
        ' that.
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    <Fact>
    Sub PdeJobWritesSketchAndLibrary()
        Dim form As New Form1()
        Dim folder = NewFolder()
        Dim message = Click(form.Button1, form.FolderBrowserDialog1, folder, True)
        Dim project = Path.Combine(folder, "P2DViewerNewProject")
        Assert.Equal(Res.P2DViewerNewProject, File.ReadAllBytes(Path.Combine(project, "P2DViewerNewProject.pde")))
        Assert.Equal(Res.P2DViewer, File.ReadAllBytes(Path.Combine(project, "code", "P2DViewer.jar")))
        Assert.Equal("Project Created.", message)
    End Sub

    <Fact>
    Sub PdeJobOverwritesLongerFilesOfAnEarlierProject()
        Dim form As New Form1()
        Dim folder = NewFolder()
        Dim sketch = Path.Combine(folder, "P2DViewerNewProject", "P2DViewerNewProject.pde")
        Directory.CreateDirectory(Path.GetDirectoryName(sketch))
        ' If the sketch were written over in place without truncating, the leftover x's would stay
        ' at the end and the byte comparison would fail.
        File.WriteAllText(sketch, New String("x"c, 5000))
        Click(form.Button1, form.FolderBrowserDialog1, folder, True)
        Assert.Equal(Res.P2DViewerNewProject, File.ReadAllBytes(sketch))
    End Sub

    <Fact>
    Sub CancellingTheFolderDialogWritesNothing()
        Dim form As New Form1()
        Dim folder = NewFolder()
        Dim message = Click(form.Button1, form.FolderBrowserDialog1, folder, False)
        ' Cancelling must leave the folder empty and show no message box, so Click returns
        ' Nothing.
        Assert.Empty(Directory.GetFileSystemEntries(folder))
        Assert.Null(message)
    End Sub

    <Fact>
    Sub IntelliJJobWritesTheTenFiles()
        Dim form As New Form1()
        Dim folder = NewFolder()
        Dim message = Click(form.Button2, form.FolderBrowserDialog2, folder, True)
        Dim project = Path.Combine(folder, "P2DViewerNewProject")
        For Each name In {"core.jar", "P2DViewer.jar", "P2DViewerNewProject.iml", "test1.java",
                          ".idea/workspace.xml", ".idea/modules.xml", ".idea/misc.xml", ".idea/.name",
                          ".idea/.gitignore", ".idea/libraries/P2DViewerNewProject.xml"}
            ' The name is passed as the failure message, so a missing file is named in the report.
            Assert.True(File.Exists(Path.Combine(project, name)), name)
        Next
        Assert.Equal(Res.core, File.ReadAllBytes(Path.Combine(project, "core.jar")))
        Assert.Equal(Res.P2DViewer, File.ReadAllBytes(Path.Combine(project, "P2DViewer.jar")))
        ' Text resources are written with no byte order mark.
        Assert.Equal(System.Text.Encoding.UTF8.GetBytes(Res.test1), File.ReadAllBytes(Path.Combine(project, "test1.java")))
        Dim library = File.ReadAllText(Path.Combine(project, ".idea", "libraries", "P2DViewerNewProject.xml"))
        ' The library definition must point at both jars through $PROJECT_DIR$ paths.
        Assert.Contains("jar://$PROJECT_DIR$/core.jar!/", library)
        Assert.Contains("jar://$PROJECT_DIR$/P2DViewer.jar!/", library)
        Assert.Equal("Project Created.", message)
    End Sub
End Class
