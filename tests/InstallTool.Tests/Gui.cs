using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.Reflection;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;
using System.Windows.Forms;
using Microsoft.Win32;
using Xunit;
using Yuzu_Install_Tool;

namespace InstallTool.Tests
{
    /// <summary>
    /// What the tests share: a clean registry and work folder for each test, answers for the modal
    /// windows that the forms open, the program started as a process, a folder served over HTTP,
    /// and 7z archives. The tests run in tests/bin, which holds a copy of the install folder.
    /// </summary>
    public abstract class Gui : IDisposable
    {
        protected static readonly string Home = Environment.GetEnvironmentVariable("HOME");
        protected readonly string Work = Path.Combine(Home, "work-" + Guid.NewGuid().ToString("N"));
        private readonly Queue<Action<Form>> answers = new Queue<Action<Form>>();
        private readonly HashSet<Form> answered = new HashSet<Form>();
        private readonly List<Process> started = new List<Process>();
        private System.Windows.Forms.Timer timer;

        protected Gui()
        {
            Registry.CurrentUser.DeleteSubKeyTree(@"SOFTWARE\YuzuTool", false);
            Directory.CreateDirectory(Work);
        }

        public void Dispose()
        {
            timer?.Dispose();
            foreach (var form in Application.OpenForms.Cast<Form>().ToArray())
                form.Dispose();
            Application.DoEvents();
            // Mono names other Mono processes mono-sgen, so the programs that the tested code
            // started are found by their command lines: the builds in Work and the tool and the
            // updater in tests/bin.
            foreach (var process in started)
                try { process.Kill(); } catch (Exception) { }
            var bin = AppDomain.CurrentDomain.BaseDirectory.TrimEnd('/');
            foreach (var program in new[] { Work, bin + "[/\\\\]Yuzu Tool.exe", bin + "[/\\\\]ToolUpdate.exe" })
                Run("pkill", "-f \"" + program + "\"", check: false);
            Directory.Delete(Work, true);
        }

        /// <summary>Runs answer on the next modal window that opens on this thread.</summary>
        protected void Answer(Action<Form> answer)
        {
            answered.RemoveWhere(form => !form.Visible);
            answers.Enqueue(answer);
            if (timer != null)
                return;
            timer = new System.Windows.Forms.Timer { Interval = 50 };
            timer.Tick += (sender, e) =>
            {
                // The newest window first: a window that opens while another loads is the one
                // that waits. It is answered from the message loop, not from this tick, so that a
                // modal window opened by the answer gets its own tick.
                var form = Application.OpenForms.Cast<Form>().Reverse().FirstOrDefault(open => open.Modal && open.Visible && !answered.Contains(open));
                if (answers.Count == 0 || form == null)
                    return;
                answered.Add(form);
                var answer = answers.Dequeue();
                form.BeginInvoke(new Action(() => answer(form)));
            };
            timer.Start();
        }

        /// <summary>Closes the next modal window with result and notes what it says: a MsgS's
        /// text, else the window's title, else its name.</summary>
        protected void Reply(List<string> said, DialogResult result = DialogResult.OK)
        {
            Answer(form =>
            {
                said.Add(form is MsgS msgS ? msgS.Label1.Text : form.Text.Length > 0 ? form.Text : form.Name);
                form.DialogResult = result;
            });
        }

        /// <summary>Types path into the next file dialog and opens it.</summary>
        protected void PickFile(string path)
        {
            Answer(form =>
            {
                Controls(form).OfType<ComboBox>().First(box => box.DropDownStyle == ComboBoxStyle.DropDown).Text = path;
                ((Button)form.AcceptButton).PerformClick();
            });
        }

        /// <summary>Selects path in the next folder dialog's tree, as a click on it does, and
        /// confirms it.</summary>
        protected void PickFolder(string path)
        {
            Answer(form =>
            {
                var tree = Controls(form).OfType<TreeView>().First();
                tree.GetType().GetProperty("SelectedPath", BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic).SetValue(tree, path);
                ((Button)form.AcceptButton).PerformClick();
            });
        }

        private static IEnumerable<Control> Controls(Control parent)
        {
            foreach (Control control in parent.Controls)
            {
                yield return control;
                foreach (var child in Controls(control))
                    yield return child;
            }
        }

        /// <summary>Starts a program of the install folder as a process.</summary>
        protected Process Start(string exe)
        {
            var process = Process.Start(new ProcessStartInfo("mono", "\"" + Path.Combine(AppDomain.CurrentDomain.BaseDirectory, exe) + "\"") { UseShellExecute = false });
            started.Add(process);
            return process;
        }

        /// <summary>Clicks the control whose text is text in a program's window, at x, y in it.
        /// Mono gives each control an X window named by its text, in WM_NAME as UTF-8 bytes read
        /// as Latin-1.</summary>
        protected static void Click(string text, int x = 5, int y = 5)
        {
            // Handed over in the environment, which Mono passes on as it is: its argument parser
            // takes U+00A0 for a space.
            Environment.SetEnvironmentVariable("WINDOW_NAME", "^" + Encoding.GetEncoding(28591).GetString(Encoding.UTF8.GetBytes(Regex.Replace(text, @"[][(){}.*+?|^$\\]", @"\$0"))) + "$");
            // Searched again while xdotool fails: a window closed during a search fails it (BadWindow).
            var window = Run("sh", "-c 'for i in $(seq 300); do xdotool search --onlyvisible --name \"$WINDOW_NAME\" 2>/dev/null && exit; sleep 0.1; done; exit 1'").Split('\n')[0];
            Run("xdotool", "mousemove --window " + window + " " + x + " " + y + " click 1");
        }

        /// <summary>Types text and Return into the program's focused window.</summary>
        protected static void Type(string text)
        {
            Run("xdotool", "type --delay 20 \"" + text + "\"");
            Run("xdotool", "key Return");
        }

        /// <summary>Serves the stand-in version page (stubs/version-page, copied to tests/bin) on
        /// 127.0.0.1:8765 until the test ends.</summary>
        protected void ServePage()
        {
            var folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "version-page");
            started.Add(Process.Start(new ProcessStartInfo("python3", "-m http.server 8765 --bind 127.0.0.1 --directory \"" + folder + "\"") { UseShellExecute = false, RedirectStandardError = true }));
            WaitFor(() =>
            {
                try { new TcpClient("127.0.0.1", 8765).Close(); return true; }
                catch (SocketException) { return false; }
            });
        }

        /// <summary>Packs the items of folder into archive with 7z.</summary>
        protected static void Pack(string archive, string folder, params string[] items)
        {
            Run("7z", "a -bd \"" + archive + "\" " + string.Join(" ", items.Select(item => "\"" + item + "\"")), folder);
        }

        /// <summary>Makes the package Windows-Yuzu-EA-version.7z (or name) in folder, holding the
        /// stand-in yuzu.exe, a top-level file and a plugins folder.</summary>
        protected static string Package(string folder, string version, string name = null)
        {
            var build = Path.Combine(folder, "build-" + version, "yuzu-windows-msvc-early-access");
            Directory.CreateDirectory(Path.Combine(build, "plugins"));
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "yuzu.exe"), Path.Combine(build, "yuzu.exe"));
            File.WriteAllText(Path.Combine(build, "version.txt"), version);
            File.WriteAllText(Path.Combine(build, "plugins", "plugin-" + version + ".dll"), version);
            var package = Path.Combine(folder, name ?? "Windows-Yuzu-EA-" + version + ".7z");
            Pack(package, Path.GetDirectoryName(build), "yuzu-windows-msvc-early-access");
            return package;
        }

        /// <summary>Where Installed puts a build.</summary>
        protected string Folder(string version) => Path.Combine(Work, version, "yuzu-windows-msvc-early-access");

        /// <summary>Unpacks a package of version as an install does, with a key file in user\keys,
        /// and registers it.</summary>
        protected void Installed(string version)
        {
            Run("7z", "x -y -o\"" + Path.Combine(Work, version) + "\" \"" + Package(Work, version) + "\"");
            Directory.CreateDirectory(Path.Combine(Folder(version), "user", "keys"));
            File.WriteAllText(Path.Combine(Folder(version), "user", "keys", "old.keys"), "old");
            using (var key = Registry.CurrentUser.CreateSubKey(@"SOFTWARE\YuzuTool\" + version))
                key.SetValue("InstallFolder", Folder(version));
        }

        protected static string Run(string program, string arguments, string folder = null, bool check = true)
        {
            var start = new ProcessStartInfo(program, arguments) { UseShellExecute = false, RedirectStandardOutput = true, WorkingDirectory = folder ?? "" };
            using (var process = Process.Start(start))
            {
                var output = process.StandardOutput.ReadToEnd();
                process.WaitForExit();
                Assert.True(process.ExitCode == 0 || !check, program + " " + arguments + " failed: " + output);
                return output;
            }
        }

        protected static void WaitFor(Func<bool> condition)
        {
            for (var waited = 0; !condition(); waited += 100)
            {
                Assert.True(waited < 30000, "timed out");
                Application.DoEvents();
                Thread.Sleep(100);
            }
        }
    }
}
