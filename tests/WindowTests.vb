''' <summary>
''' The tray option, help and about, from the main window's menus.
''' </summary>
Public Class WindowTests
    <Fact>
    Public Sub The_tray_option_is_saved_on_close_and_read_back_at_start()
        Run(Sub()
                ' Forces the stored tray option off first, so the later "1" can only come from the
                ' click being saved when the form closes.
                SaveSetting("Remember_all", "Settings", "tray", "0")
                Dim f As MainForm = StartOn(Three)
                Assert.False(f.MenuItem18.Checked)
                ' The click flips the option on; Close is what is expected to write it out.
                f.MenuItem18.PerformClick()
                f.Close()
                Assert.Equal("1", GetSetting("Remember_all", "Settings", "tray"))
                ' A fresh start must read the saved "1" back and show the menu item ticked.
                Assert.True(Start().MenuItem18.Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub Minimising_goes_to_the_tray_only_with_the_option_on_and_restore_brings_the_window_back()
        Run(Sub()
                Dim f As MainForm = StartOn(Three)
                ' Builds a minimise system command for this window; WndProc is protected, so
                ' reflection is needed to invoke it directly.
                Dim minimise As Message = Message.Create(f.Handle, &H112, New IntPtr(&HF020), IntPtr.Zero)
                Dim wndProc As Reflection.MethodInfo = GetType(MainForm).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                ' With the option off, minimising must keep the taskbar button and leave the tray
                ' icon hidden.
                f.MenuItem18.Checked = False
                wndProc.Invoke(f, {minimise})
                Assert.True(f.ShowInTaskbar)
                Assert.False(f.NotifyIcon1.Visible)
                f.MenuItem18.Checked = True
                wndProc.Invoke(f, {minimise})
                Assert.False(f.ShowInTaskbar)
                Assert.True(f.NotifyIcon1.Visible)
                ' The tray menu item must undo both changes and put the window back to Normal.
                f.ContextMenuItem3.PerformClick()
                Assert.True(f.ShowInTaskbar)
                Assert.False(f.NotifyIcon1.Visible)
                Assert.Equal(FormWindowState.Normal, f.WindowState)
            End Sub)
    End Sub

    <Fact>
    Public Sub Help_opens_help_chm_in_the_help_viewer()
        Run(Sub()
                Dim f As MainForm = StartOn(Three)
                Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "help.chm")))
                ' This stub viewer writes its arguments to the file "viewed", so the test can see
                ' which file the help item passed.
                File.WriteAllText("viewer", "#!/bin/sh" & vbLf & "echo ""$@"" > viewed" & vbLf)
                Process.Start("chmod", "+x viewer").WaitForExit()
                Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Path.GetFullPath("viewer"))
                f.MenuItem20.PerformClick()
                ' The viewer runs as a separate process, so this waits up to 50 times 100 ms,
                ' about five seconds, for its output.
                For i As Integer = 1 To 50
                    If File.Exists("viewed") AndAlso File.ReadAllText("viewed") <> "" Then Exit For
                    Threading.Thread.Sleep(100)
                Next
                Assert.Equal("help.chm", File.ReadAllText("viewed").Trim())
            End Sub)
    End Sub

    <Fact>
    Public Sub About_shows_the_name_and_version_and_closes()
        Run(Sub()
                Dim f As MainForm = StartOn(Three)
                f.MenuItem21.PerformClick()
                ' After the click, the last entry of Shown must hold the title, name and version,
                ' and the about form must already be hidden.
                Assert.Contains("frmabout | Вспомнить всё" & vbLf & "Версия 1.0.0.0", Shown.Last())
                Assert.False(frmAbout1.Visible)
            End Sub)
    End Sub
End Class
