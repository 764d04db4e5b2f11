Imports System.IO
Imports System.Net
Imports System.Threading
Public Class Form1
    ''' <summary>
    ''' Both URLs are built once, when the form is created, by appending a fixed file name to the
    ''' UpdateFolder setting, so that setting must end with a path separator: a folder ".../upd/"
    ''' yields ".../upd/ver.txt".
    ''' </summary>
    Dim VerLink = My.Settings.UpdateFolder & "ver.txt"
    Dim ToolLink = My.Settings.UpdateFolder & "ToolUpdate.zip"
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = ""
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.BackColor = Color.White
        PictureBox1.ImageLocation = Application.StartupPath & "\icon.png"
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        TextBox1.ReadOnly = True

        ' The stale copy is removed first because this DownloadFile overload does not overwrite
        ' and throws if the destination file already exists.
        If File.Exists(Application.StartupPath & "\ver.txt") Then
            File.Delete(Application.StartupPath & "\ver.txt")
        End If
        My.Computer.Network.DownloadFile(VerLink, Application.StartupPath & "\ver.txt")

        Dim VerLines As String()
        Dim ServerVer As String

        VerLines = File.ReadAllLines(Application.StartupPath & "\ver.txt")
        ' Only the first line of the server file counts as its version, and the test below is
        ' plain string inequality, not a version order, so a server version older than the local
        ' one also triggers an update.
        ServerVer = VerLines(0)

        Dim ToolVer As String

        ToolVer = File.ReadAllText(Application.StartupPath & "\ToolVer.txt")
        My.Computer.Clipboard.SetText(ToolVer)
        Label1.Text = ToolVer
        Label2.Text = ServerVer
        If ServerVer <> ToolVer Then
            My.Computer.Network.DownloadFile(My.Settings.UpdateFolder & "toolchangelog.txt", Application.StartupPath & "\toolchangelog.txt")
            Dim ChangeLog As String
            ChangeLog = File.ReadAllText(Application.StartupPath & "\toolchangelog.txt")
            ' The changelog stores line breaks as the literal token "(crlf)", which is turned into
            ' real newlines before it is shown.
            ChangeLog = ChangeLog.Replace("(crlf)", vbNewLine)
            MsgBox(ChangeLog, vbSystemModal, "需要更新")
            TextBox1.Text = ChangeLog
            File.Delete(Application.StartupPath & "\toolchangelog.txt")
            If File.Exists(Application.StartupPath & "\ToolUpdate.zip") Then
                File.Delete(Application.StartupPath & "\ToolUpdate.zip")
            End If
            ' With cross-thread checks off, the worker threads may touch controls; both still
            ' route their label and progress updates through Invoke.
            Control.CheckForIllegalCrossThreadCalls = False
            ' ThrDown downloads and installs while ThrProg polls the growing file's size; the two
            ' coordinate only through the shared Comp flag.
            Dim down As New Thread(AddressOf ThrDown)
            down.Start()

            Dim prog As New Thread(AddressOf ThrProg)
            prog.Start()

        Else
            ' When the versions match, the main tool is started if it exists and End terminates
            ' the updater at once.
            MsgBox("已是最新版本", vbSystemModal)
            If File.Exists(Application.StartupPath & "\Yuzu Tool.exe") Then
                Process.Start(Application.StartupPath & "\Yuzu Tool.exe")
            End If
            End
        End If
    End Sub
    ''' <summary>
    ''' Comp is 0 while the package downloads and 1 once DownloadFile returns; ThrProg's polling
    ''' loop stops on 1.
    ''' </summary>
    Dim Comp
    Private Sub ThrDown()
        Comp = 0
        My.Computer.Network.DownloadFile(ToolLink, Application.StartupPath & "\ToolUpdate.zip")
        Comp = 1
        ' Set here because ThrProg stops polling once Comp is 1 and may never observe the final
        ' file size.
        Invoke(Sub() Label4.Text = "100 %")
        '开始解压文件===============================================================================================
        File.Copy(Application.StartupPath & "\Bin\WinRAR.exe", Application.StartupPath & "\WinRAR.exe", True)
        Dim Unpack As New Process
        Unpack.StartInfo.FileName = Application.StartupPath & "\WinRAR.exe"
        ' The command becomes: x "<dir>\ToolUpdate.zip" "<dir>\ToolUpdate\\", extracting with
        ' folder paths into a ToolUpdate subfolder.
        Unpack.StartInfo.Arguments = "x """ & Application.StartupPath & "\ToolUpdate.zip"" """ & Application.StartupPath & "\ToolUpdate\\"""
        Unpack.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        Unpack.Start()
        Unpack.WaitForExit()
        ' A nonzero exit code ends the process before any installed file is deleted, so a failed
        ' extraction leaves the current install in place.
        If Unpack.ExitCode <> 0 Then
            Invoke(Sub() MsgBox(Application.StartupPath & "\ToolUpdate.zip", vbSystemModal Or vbCritical, "解压失败，已中止更新"))
            End
        End If
        '删除临时文件==============================================================================================
        File.Delete(Application.StartupPath & "\WinRAR.exe")
        File.Delete(Application.StartupPath & "\ToolUpdate.zip")
        '开始更新==================================================================================================
        '删除不需要的文件和文件夹
        If IO.Directory.Exists(Application.StartupPath & "\Bin") Then
            IO.Directory.Delete(Application.StartupPath & "\Bin", True)
        End If
        If File.Exists(Application.StartupPath & "\ChangeLog - 更新日志.md") Then
            File.Delete(Application.StartupPath & "\ChangeLog - 更新日志.md")
        End If
        If File.Exists(Application.StartupPath & "\HtmlAgilityPack.dll") Then
            File.Delete(Application.StartupPath & "\HtmlAgilityPack.dll")
        End If
        If File.Exists(Application.StartupPath & "\Yuzu Tool.exe") Then
            File.Delete(Application.StartupPath & "\Yuzu Tool.exe")
        End If
        If File.Exists(Application.StartupPath & "\ToolVer.txt") Then
            File.Delete(Application.StartupPath & "\ToolVer.txt")
        End If
        If File.Exists(Application.StartupPath & "\ver.txt") Then
            File.Delete(Application.StartupPath & "\ver.txt")
        End If
        '将文件移动到软件所在目录
        My.Computer.FileSystem.CopyDirectory(Application.StartupPath & "\ToolUpdate\Bin", Application.StartupPath & "\Bin")
        File.Copy(Application.StartupPath & "\ToolUpdate\ChangeLog - 更新日志.md", Application.StartupPath & "\ChangeLog - 更新日志.md")
        File.Copy(Application.StartupPath & "\ToolUpdate\HtmlAgilityPack.dll", Application.StartupPath & "\HtmlAgilityPack.dll")
        File.Copy(Application.StartupPath & "\ToolUpdate\ToolVer.txt", Application.StartupPath & "\ToolVer.txt")
        File.Copy(Application.StartupPath & "\ToolUpdate\Yuzu Tool.exe", Application.StartupPath & "\Yuzu Tool.exe")

        ' The running updater cannot replace its own executable, so the new one is staged beside
        ' it as New.ToolUpdate.exe.
        My.Computer.FileSystem.RenameFile(Application.StartupPath & "\ToolUpdate\ToolUpdate.exe", "New.ToolUpdate.exe")
        File.Copy(Application.StartupPath & "\ToolUpdate\New.ToolUpdate.exe", Application.StartupPath & "\New.ToolUpdate.exe", True)
        IO.Directory.Delete(Application.StartupPath & "\ToolUpdate", True)

        Dim sw As IO.StreamWriter
        ' The batch waits a second for this process to exit, switches to its own folder, deletes
        ' the old updater, renames the staged copy into place and finally deletes itself.
        sw = IO.File.CreateText(Application.StartupPath & "\UpdateMe.bat")
        sw.WriteLine("timeout /t 1" & vbCrLf)
        sw.WriteLine("cd /d %~dp0" & vbCrLf)
        sw.WriteLine("del /q ToolUpdate.exe" & vbCrLf)
        sw.WriteLine("ren New.ToolUpdate.exe ToolUpdate.exe" & vbCrLf)
        sw.WriteLine("del /q UpdateMe.bat")
        sw.Close()
        ' Shell starts the batch without waiting; the End that follows exits so the lock on
        ' ToolUpdate.exe is released before the batch deletes it.
        Shell(Application.StartupPath & "\UpdateMe.bat", AppWinStyle.MinimizedFocus)

        End
    End Sub

    Private Sub ThrProg()

        Dim FileSize As Object
        ' The total size comes from the Content-Length header of a separate request, made only to
        ' read that header.
        Using Response = WebRequest.Create(ToolLink).GetResponse
            FileSize = Response.Headers.Get("Content-Length")
        End Using
        Do Until Comp = 1
            Thread.Sleep(50)
            Application.DoEvents()
            ' Checked again after the sleep so a download that finished meanwhile is not measured
            ' again.
            If Comp = 1 Then Exit Do

            Dim F As New System.IO.FileInfo(Application.StartupPath & "\ToolUpdate.zip")
            If F.Exists Then
                Invoke(Sub()
                           ' The percentage is downloaded bytes over total, e.g. 512000 of 2048000
                           ' gives 25.
                           ProgressBar1.Value = Math.Round(F.Length / FileSize * 100)
                           Label4.Text = Math.Round(F.Length / FileSize * 100) & " %"
                       End Sub)
            End If

        Loop
    End Sub
End Class
