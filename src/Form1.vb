' Two button handlers each ask the user for a parent folder and build a fixed project tree in a
' "P2DViewerNewProject" subfolder under it, using resources embedded in the program. Button1
' writes one source file plus a jar in a code subfolder. Button2 writes two jars, a module file, a
' Java source and several settings files under .idea and .idea\libraries. Each file is opened with
' FileMode.Create, so running either handler again on the same folder overwrites those files. Both
' handlers use the same subfolder name.
Imports System.IO
Public Class Form1
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Preselects the folder holding the running executable so the dialog opens there, though
        ' the user may pick any other folder.
        FolderBrowserDialog1.SelectedPath = Path.GetDirectoryName(Application.ExecutablePath)
        ' Nothing is created or written when the dialog is cancelled or closed.
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            ' CreateDirectory returns quietly when the folder already exists. The folder must
            ' exist before the FileStream below can open a path inside it.
            Directory.CreateDirectory(FolderBrowserDialog1.SelectedPath & "\P2DViewerNewProject")
            Directory.CreateDirectory(FolderBrowserDialog1.SelectedPath & "\P2DViewerNewProject\code")
            ' Byte-array resources are wrapped in a MemoryStream and copied unchanged into the
            ' target file.
            Dim data As Byte() = My.Resources.P2DViewerNewProject
            Dim sourceStream As New MemoryStream(data)
            Using outputStream As New FileStream(FolderBrowserDialog1.SelectedPath & "\P2DViewerNewProject\P2DViewerNewProject.pde", FileMode.Create)
                sourceStream.CopyTo(outputStream)
            End Using

            data = My.Resources.P2DViewer
            sourceStream = New MemoryStream(data)
            ' The jar goes into the code subfolder created above, so that folder must be created
            ' before this stream opens.
            Using outputStream As New FileStream(FolderBrowserDialog1.SelectedPath & "\P2DViewerNewProject\code\P2DViewer.jar", FileMode.Create)
                sourceStream.CopyTo(outputStream)
            End Using

            MessageBox.Show("Project Created.")
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        FolderBrowserDialog2.SelectedPath = Path.GetDirectoryName(Application.ExecutablePath)
        If FolderBrowserDialog2.ShowDialog = DialogResult.OK Then
            Directory.CreateDirectory(FolderBrowserDialog2.SelectedPath & "\P2DViewerNewProject")
            ' Both .idea and .idea\libraries must exist before the settings and library files
            ' below are written into them.
            Directory.CreateDirectory(FolderBrowserDialog2.SelectedPath & "\P2DViewerNewProject\.idea")
            Directory.CreateDirectory(FolderBrowserDialog2.SelectedPath & "\P2DViewerNewProject\.idea\libraries")

            Dim data As Byte() = My.Resources.core
            Dim sourceStream As New MemoryStream(data)
            Using outputStream As New FileStream(FolderBrowserDialog2.SelectedPath & "\P2DViewerNewProject\core.jar", FileMode.Create)
                sourceStream.CopyTo(outputStream)
            End Using

            data = My.Resources.P2DViewer
            sourceStream = New MemoryStream(data)
            Using outputStream As New FileStream(FolderBrowserDialog2.SelectedPath & "\P2DViewerNewProject\P2DViewer.jar", FileMode.Create)
                sourceStream.CopyTo(outputStream)
            End Using

            data = My.Resources.P2DViewerNewProjectModule
            sourceStream = New MemoryStream(data)
            Using outputStream As New FileStream(FolderBrowserDialog2.SelectedPath & "\P2DViewerNewProject\P2DViewerNewProject.iml", FileMode.Create)
                sourceStream.CopyTo(outputStream)
            End Using

            ' This resource comes back as a string, not bytes, so it is encoded as UTF-8 before
            ' copying. Encoding.UTF8.GetBytes writes no byte-order mark, so the file starts
            ' directly with the text.
            Dim dataByte As Byte() = System.Text.Encoding.UTF8.GetBytes(My.Resources.test1)
            sourceStream = New MemoryStream(dataByte)
            Using outputStream As New FileStream(FolderBrowserDialog2.SelectedPath & "\P2DViewerNewProject\test1.java", FileMode.Create)
                sourceStream.CopyTo(outputStream)
            End Using

            dataByte = System.Text.Encoding.UTF8.GetBytes(My.Resources.workspace)
            sourceStream = New MemoryStream(dataByte)
            Using outputStream As New FileStream(FolderBrowserDialog2.SelectedPath & "\P2DViewerNewProject\.idea\workspace.xml", FileMode.Create)
                sourceStream.CopyTo(outputStream)
            End Using
            dataByte = System.Text.Encoding.UTF8.GetBytes(My.Resources.modules)
            sourceStream = New MemoryStream(dataByte)
            Using outputStream As New FileStream(FolderBrowserDialog2.SelectedPath & "\P2DViewerNewProject\.idea\modules.xml", FileMode.Create)
                sourceStream.CopyTo(outputStream)
            End Using
            dataByte = System.Text.Encoding.UTF8.GetBytes(My.Resources.misc)
            sourceStream = New MemoryStream(dataByte)
            Using outputStream As New FileStream(FolderBrowserDialog2.SelectedPath & "\P2DViewerNewProject\.idea\misc.xml", FileMode.Create)
                sourceStream.CopyTo(outputStream)
            End Using

            ' These two resources are byte arrays and are copied unchanged, unlike the string
            ' resources around them that pass through UTF-8 encoding.
            data = My.Resources.name
            sourceStream = New MemoryStream(data)
            Using outputStream As New FileStream(FolderBrowserDialog2.SelectedPath & "\P2DViewerNewProject\.idea\.name", FileMode.Create)
                sourceStream.CopyTo(outputStream)
            End Using
            data = My.Resources.gitignore
            sourceStream = New MemoryStream(data)
            Using outputStream As New FileStream(FolderBrowserDialog2.SelectedPath & "\P2DViewerNewProject\.idea\.gitignore", FileMode.Create)
                sourceStream.CopyTo(outputStream)
            End Using

            dataByte = System.Text.Encoding.UTF8.GetBytes(My.Resources.P2DViewerNewProjectLibrary)
            sourceStream = New MemoryStream(dataByte)
            Using outputStream As New FileStream(FolderBrowserDialog2.SelectedPath & "\P2DViewerNewProject\.idea\libraries\P2DViewerNewProject.xml", FileMode.Create)
                sourceStream.CopyTo(outputStream)
            End Using


            ' Reached only after every write above succeeds. An exception from any directory or
            ' file call skips this message and leaves any files already written in place.
            MessageBox.Show("Project Created.")
        End If
    End Sub
End Class
