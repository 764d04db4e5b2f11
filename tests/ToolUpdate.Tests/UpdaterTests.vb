''' <summary>
''' The updater's jobs, each with ToolUpdate.exe started as a process in a copy of the install
''' folder whose ToolUpdate.exe.config points at an update folder served on 127.0.0.1:8766.
''' Message boxes are answered with xdotool, which finds Mono's windows by their text.
''' </summary>
Public Class UpdaterTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own temporary work folder named with a fresh GUID, so repeated
    ''' or parallel runs never share an install or update folder; Dispose deletes it recursively.
    ''' </summary>
    Private ReadOnly Work As String = Path.Combine(Path.GetTempPath(), "toolupdate-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Folder As String = Path.Combine(Work, "install")
    ''' <summary>
    ''' The server serves the parent of this folder, so files written here are reachable under
    ''' /ToolsUpdate/ on the local server, which matches the rewritten config URL.
    ''' </summary>
    Private ReadOnly Updates As String = Path.Combine(Work, "updates", "ToolsUpdate")
    ''' <summary>
    ''' Holds the server, the started programs and the progress watcher so Dispose can kill them.
    ''' </summary>
    Private ReadOnly Children As New List(Of Process)

    Public Sub New()
        CopyInstall(Folder)
        Directory.CreateDirectory(Updates)
        Dim config = Path.Combine(Folder, "ToolUpdate.exe.config")
        ' Points the copied updater's config at the local server; if the config lacks that exact
        ' URL text, Replace leaves it unchanged.
        File.WriteAllText(config, File.ReadAllText(config).Replace("https://updates.example/ToolsUpdate/", "http://127.0.0.1:8766/ToolsUpdate/"))
        Dim server = New ProcessStartInfo("python3", "-m http.server 8766 --bind 127.0.0.1 --directory """ & Path.GetDirectoryName(Updates) & """") With {.UseShellExecute = False}
        Children.Add(Process.Start(server))
        ' python3 starts asynchronously, so this blocks until a TCP connection to the port
        ' succeeds; WaitFor fails the test after 30 seconds.
        WaitFor(Function()
                    Try
                        Call New Net.Sockets.TcpClient("127.0.0.1", 8766).Close()
                        Return True
                    Catch ex As Net.Sockets.SocketException
                        Return False
                    End Try
                End Function)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each child In Children
            Try
                ' Kill throws for a process that has already exited, such as an updater that
                ' finished, so the exception is ignored.
                child.Kill()
            Catch ex As Exception
            End Try
        Next
        ' Also ends processes started by the programs themselves, matched by the install path in
        ' their command line; check is off because pkill exits non-zero when nothing matches.
        Run("pkill", "-f """ & Folder & """", check:=False)
        Directory.Delete(Work, True)
    End Sub

    ''' <summary>Copies the install folder's files from tests/bin.</summary>
    Private Shared Sub CopyInstall(target As String)
        Dim bin = AppDomain.CurrentDomain.BaseDirectory
        FileIO.FileSystem.CopyDirectory(Path.Combine(bin, "Bin"), Path.Combine(target, "Bin"))
        ' Only these top-level files and the Bin folder are copied, so each install copy has the
        ' same fixed layout.
        For Each item In {"ChangeLog - 更新日志.md", "HtmlAgilityPack.dll", "ToolVer.txt", "Yuzu Tool.exe", "Yuzu Tool.exe.config", "ToolUpdate.exe", "ToolUpdate.exe.config", "icon.png", "WScriptShell.dll"}
            File.Copy(Path.Combine(bin, item), Path.Combine(target, item))
        Next
    End Sub

    Private Function Start(program As String, Optional errors As Boolean = False) As Process
        ' The full path is quoted because it may contain spaces; stderr is redirected only when a
        ' test reads it.
        Dim child = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Folder, program) & """") With {.UseShellExecute = False, .RedirectStandardError = errors})
        Children.Add(child)
        Return child
    End Function

    ''' <summary>Waits for the window whose text is text (Mono writes it to WM_NAME as UTF-8
    ''' bytes read as Latin-1) and clicks it.</summary>
    Private Shared Sub Click(text As String)
        Environment.SetEnvironmentVariable("WINDOW_NAME", "^" & Encoding.GetEncoding(28591).GetString(Encoding.UTF8.GetBytes(text)) & "$")
        ' Searched again while xdotool fails: a window closed during a search fails it (BadWindow).
        Dim window = Run("sh", "-c 'for i in $(seq 300); do xdotool search --onlyvisible --name ""$WINDOW_NAME"" 2>/dev/null && exit; sleep 0.1; done; exit 1'").Split(ChrW(10))(0)
        Run("xdotool", "mousemove --window " & window & " 5 5 click 1")
    End Sub

    Private Shared Function Run(program As String, arguments As String, Optional folder As String = Nothing, Optional check As Boolean = True) As String
        ' Output is read to the end before WaitForExit so a full pipe can't block the child;
        ' Nothing becomes an empty working directory, meaning the current one.
        Using child = Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = If(folder, "")})
            Dim output = child.StandardOutput.ReadToEnd()
            child.WaitForExit()
            ' With check on, a non-zero exit fails the test with the command and its output.
            Assert.True(child.ExitCode = 0 OrElse Not check, program & " " & arguments & " failed: " & output)
            Return output
        End Using
    End Function

    Private Shared Sub WaitFor(condition As Func(Of Boolean))
        Dim waited = 0
        ' Polls every 100 ms and fails once 30000 ms have passed, that is after about 300 failed
        ' checks.
        Do Until condition()
            Assert.True(waited < 30000, "timed out")
            Threading.Thread.Sleep(100)
            waited += 100
        Loop
    End Sub

    Private Sub Serve(version As String)
        File.WriteAllText(Path.Combine(Updates, "ver.txt"), version & vbCrLf)
    End Sub

    <Fact>
    Public Sub TheSameVersionIsReportedAndTheToolStarted()
        ' Serving the installed version makes the updater find nothing newer.
        Serve(File.ReadAllText(Path.Combine(Folder, "ToolVer.txt")))
        Dim updater = Start("ToolUpdate.exe")
        Click("OK")
        Assert.True(updater.WaitForExit(30000))
        Click("安装 Yuzu EA")
        ' Reads the cmdline of the process pgrep finds; only the separator before the file name is
        ' turned into a backslash, as the assertion expects it there.
        Assert.Contains(Path.Combine(Folder, "Yuzu Tool.exe").Replace("/Yuzu Tool.exe", "\Yuzu Tool.exe"), File.ReadAllText("/proc/" & Run("pgrep", "-f ""Yuzu Tool.exe""").Trim() & "/cmdline"))
        Assert.False(File.Exists(Path.Combine(Folder, "ToolUpdate.zip")))
    End Sub

    <Fact>
    Public Sub ANewerVersionIsDownloadedWithProgressAndPutInPlace()
        Dim newVersion = Path.Combine(Work, "new")
        CopyInstall(newVersion)
        File.WriteAllText(Path.Combine(newVersion, "ToolVer.txt"), "9.9")
        File.WriteAllText(Path.Combine(newVersion, "ChangeLog - 更新日志.md"), "# 9.9")
        ' Run inside the new folder so archive paths are relative; ToolUpdate.exe in the zip is
        ' expected to land as New.ToolUpdate.exe.
        Run("7z", "a -tzip -bd """ & Path.Combine(Updates, "ToolUpdate.zip") & """ Bin ""ChangeLog - 更新日志.md"" HtmlAgilityPack.dll ToolVer.txt ""Yuzu Tool.exe"" ToolUpdate.exe", newVersion)
        File.WriteAllText(Path.Combine(Updates, "toolchangelog.txt"), "9.9(crlf)- new")
        Serve("9.9")
        Dim updater = Start("ToolUpdate.exe", errors:=True)
        ' Read asynchronously so the updater can't block on a full stderr pipe while the test
        ' clicks windows.
        Dim errors = updater.StandardError.ReadToEndAsync()
        Click("需要更新")
        ' Started before OK is clicked so it watches the whole download for a window named exactly
        ' "100 %"; timeout 60 makes it exit non-zero if none appears.
        Dim progress = Process.Start(New ProcessStartInfo("sh", "-c 'timeout 60 sh -c ""until xdotool search --name \""^100 %$\"" >/dev/null; do sleep 0.02; done""'") With {.UseShellExecute = False})
        Children.Add(progress)
        Click("OK")
        Assert.True(updater.WaitForExit(60000))
        Assert.True(progress.WaitForExit(5000) AndAlso progress.ExitCode = 0, "the progress never read 100 %")
        ' The run ends only where ThrDown hands UpdateMe.bat to the shell, which Mono can't run.
        Assert.DoesNotContain("ThrProg", errors.Result)
        Assert.Matches("at Microsoft\.VisualBasic\.Interaction\.Shell .*\n\s*at ToolUpdate\.Form1\.ThrDown \(\)", errors.Result)

        Assert.Equal("9.9", File.ReadAllText(Path.Combine(Folder, "ToolVer.txt")))
        Assert.Equal("# 9.9", File.ReadAllText(Path.Combine(Folder, "ChangeLog - 更新日志.md")))
        For Each item In {"Yuzu Tool.exe", "HtmlAgilityPack.dll", "Bin/WinRAR.exe", "Bin/Data.7z", "New.ToolUpdate.exe"}
            Assert.True(File.Exists(Path.Combine(Folder, item)), item)
        Next
        Assert.Contains("ren New.ToolUpdate.exe ToolUpdate.exe", File.ReadAllText(Path.Combine(Folder, "UpdateMe.bat")))
        Assert.False(Directory.Exists(Path.Combine(Folder, "ToolUpdate")))
        Assert.False(File.Exists(Path.Combine(Folder, "ToolUpdate.zip")))
        Assert.False(File.Exists(Path.Combine(Folder, "WinRAR.exe")))
    End Sub

    <Fact>
    Public Sub AZipThatFailsToUnpackIsReportedAndTheToolLeftInPlace()
        ' Plain text served as the zip, so the download succeeds but unpacking fails.
        File.WriteAllText(Path.Combine(Updates, "ToolUpdate.zip"), "not an archive")
        File.WriteAllText(Path.Combine(Updates, "toolchangelog.txt"), "9.9")
        Serve("9.9")
        Dim updater = Start("ToolUpdate.exe")
        Click("OK")
        Click("解压失败，已中止更新")
        Click("OK")
        Assert.True(updater.WaitForExit(30000))
        ' These files must survive the failed update unchanged in place.
        For Each item In {"Yuzu Tool.exe", "HtmlAgilityPack.dll", "ToolVer.txt", "Bin/Data.7z"}
            Assert.True(File.Exists(Path.Combine(Folder, item)), item)
        Next
    End Sub

    <Fact>
    Public Sub Form1sOnlineUpdateStartsTheUpdaterAndEndsTheTool()
        Serve(File.ReadAllText(Path.Combine(Folder, "ToolVer.txt")))
        Dim tool = Start("Yuzu Tool.exe")
        Click("Tool在线升级")
        Assert.True(tool.WaitForExit(30000))
        ' Waiting for a window with this text shows the tool launched the updater before exiting.
        Click("ToolUpdate")
        ' pgrep -a prints full command lines; Run fails the test if nothing matches.
        Assert.Contains("ToolUpdate.exe", Run("pgrep", "-af ToolUpdate.exe"))
    End Sub
End Class
