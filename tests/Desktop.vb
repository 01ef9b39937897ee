Imports System.Diagnostics
Imports System.IO
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the built programs under mono as a user does and drives their windows with xdotool on
''' the X display in DISPLAY.
''' </summary>
Module Desktop
    Private ReadOnly started As New List(Of Process)

    Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    End Function

    Sub PutEditor(folder As String)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "poseidon.exe"), Path.Combine(folder, "poseidon.exe"), True)
    End Sub

    Function Start(program As String, workingFolder As String, Optional registry As String = Nothing) As Process
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, program) & """")
        info.WorkingDirectory = workingFolder
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        If registry IsNot Nothing Then info.EnvironmentVariables("MONO_REGISTRY_PATH") = registry
        started.Add(Process.Start(info))
        Return started.Last()
    End Function

    ''' <summary>Ends what a failed test left running, so that its windows don't answer the next test.</summary>
    Sub StopStarted()
        For Each program In started
            If Not program.HasExited Then program.Kill()
        Next
        started.Clear()
    End Sub

    ''' <summary>Reads what the program printed once it has ended by itself.</summary>
    Function Ended(program As Process) As String
        Dim output = program.StandardOutput.ReadToEndAsync()
        Assert.True(program.WaitForExit(30000), "the program did not end")
        Return output.Result
    End Function

    ''' <summary>Waits for a visible window by its title; mono names each control's window after its text.</summary>
    Function WaitWindow(title As String) As String
        Return Xdotool("search --sync --onlyvisible --name ""^" & title & "$""").Split(ControlChars.Lf)(0)
    End Function

    Sub Click(title As String)
        Xdotool("mousemove --window " & WaitWindow(title) & " 4 4 click 1")
    End Sub

    Sub Press(title As String, key As String)
        Xdotool("windowfocus --sync " & WaitWindow(title) & " key " & key)
    End Sub

    Private Function Xdotool(arguments As String) As String
        Dim info As New ProcessStartInfo("timeout", "20 xdotool " & arguments)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Dim tool = Process.Start(info)
        Dim output = tool.StandardOutput.ReadToEnd()
        tool.WaitForExit()
        Assert.True(tool.ExitCode = 0, "xdotool " & arguments & " failed")
        Return output.Trim()
    End Function
End Module
