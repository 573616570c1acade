Imports System.Security.Cryptography

''' <summary>
''' Quitting the program. Form1_FormClosing ends the process with End, so these run the program as a
''' process of its own and close it through ファイル → 終了 with xdotool.
''' </summary>
Public Class ExitTests
    ''' <summary>
    ''' Runs xdotool with its output captured and returns it trimmed. A search prints one window id
    ''' per line.
    ''' </summary>
    Private Shared Function Xdotool(args As String) As String
        Dim info As New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p = Process.Start(info)
            Dim output = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output.Trim()
        End Using
    End Function

    Private Shared Function Windows(program As Process) As String()
        ' Counts visible windows of the process titled exactly with the program's name. A second
        ' match is taken as the exit confirmation being up.
        Return Xdotool($"search --onlyvisible --pid {program.Id} --name ""^Monster Collection Deck Builder$""").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' Polls every 200 ms for up to 20 seconds and returns the condition's final value, so a
    ''' timeout fails the caller's assertion.
    ''' </summary>
    Private Shared Function WaitFor(condition As Func(Of Boolean)) As Boolean
        Dim until = Date.Now.AddSeconds(20)
        Do Until condition() OrElse Date.Now > until
            Threading.Thread.Sleep(200)
        Loop
        Return condition()
    End Function

    ''' <summary>
    ''' Starts mcdb.exe on the sample folder. Mono keeps a program's user settings in
    ''' $XDG_DATA_HOME/company/exe_Url_(SHA-1 of the exe's file URL)/user.config.
    ''' </summary>
    Private Shared Function Start(confirm As Boolean) As Process
        ' Sends the X server what earlier tests left queued, such as destroying their windows.
        Application.DoEvents()
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "mcdb.exe")
        ' A fresh data home for each run, so the user.config written below is the only settings
        ' file the program finds.
        Dim home = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        Dim hash = String.Concat(SHA1.Create().ComputeHash(Text.Encoding.UTF8.GetBytes("file://" & exe)).Select(Function(b) b.ToString("x2")))
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(home, "mcdb", "mcdb.exe_Url_" & hash)).FullName
        Dim group = "System.Configuration.{0}, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089"
        ' Points csvFilePath at the sample folder and sets the exit confirmation to the value
        ' given.
        IO.File.WriteAllText(IO.Path.Combine(folder, "user.config"),
            <configuration>
                <configSections>
                    <sectionGroup name="userSettings" type=<%= String.Format(group, "UserSettingsGroup") %>>
                        <section name="mcdb.My.MySettings" type=<%= String.Format(group, "ClientSettingsSection") %>/>
                    </sectionGroup>
                </configSections>
                <userSettings><mcdb.My.MySettings>
                    <setting name="csvFilePath" serializeAs="String"><value><%= DataDir %></value></setting>
                    <setting name="m_EndChkMsgBoxShow" serializeAs="String"><value><%= confirm %></value></setting>
                </mcdb.My.MySettings></userSettings>
            </configuration>.ToString())
        Dim info As New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False}
        ' Makes the child process read its user settings from the fresh home.
        info.EnvironmentVariables("XDG_DATA_HOME") = home
        Dim program = Process.Start(info)
        ' Waits until exactly one matching window is visible.
        Assert.True(WaitFor(Function() Windows(program).Length = 1))
        ' The window is mapped before Load, with its two-second splash, has run.
        Threading.Thread.Sleep(3000)
        Return program
    End Function

    Private Shared Sub ChooseExit(program As Process)
        ' Clicks at 30,12 in the window, where the ファイル menu is expected, then presses x to pick
        ' 終了.
        Xdotool($"mousemove --window {Windows(program)(0)} 30 12 click 1 sleep 0.5 key x")
    End Sub

    <Fact>
    Public Sub WithTheConfirmationOff_ExitQuitsAtOnce()
        Using program = Start(False)
            ChooseExit(program)
            Assert.True(program.WaitForExit(10000))
        End Using
    End Sub

    <Fact>
    Public Sub WithTheConfirmationOn_ExitAsks_CancelKeepsTheWindow_OkQuits()
        Using program = Start(True)
            Try
                ChooseExit(program)
                Assert.True(WaitFor(Function() Windows(program).Length = 2))
                ' Escape dismisses the prompt, which must leave the main window open and the
                ' process running for at least a second.
                Xdotool("key Escape")
                Assert.True(WaitFor(Function() Windows(program).Length = 1))
                Assert.False(program.WaitForExit(1000))
                ChooseExit(program)
                Assert.True(WaitFor(Function() Windows(program).Length = 2))
                ' Return accepts the prompt, and the process is expected to end.
                Xdotool("key Return")
                Assert.True(program.WaitForExit(10000))
            Finally
                ' Kills the program if an assertion failed before it exited, so it does not
                ' outlive the test.
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub
End Class
