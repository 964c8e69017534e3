''' <summary>
''' formLegacy's Shown and the Abort, Exit and action paths end the process with End, so these run the
''' built Legacy.exe as a process of its own.
''' </summary>
Public Class PlaybackTests

    <Theory>
    <InlineData("OpenVMS")>
    <InlineData("Linux")>
    <InlineData("SAMARITAN")>
    <InlineData("The MACHINE")>
    <InlineData("This Computer")>
    Public Sub EachSystemTypesItsScriptAndEnds(system As String)
        ' A script that is missing leaves the program blocked on its message box.
        Using run As New LegacyRun("savedSystem=" & system, "savedShowSetup=False")
            Assert.True(run.Ended(60), run.Errors)
        End Using
    End Sub

    <Theory>
    <InlineData("Restart", "shutdown -r -t 00")>
    <InlineData("Shutdown", "shutdown -s -t 00")>
    <InlineData("Logoff", "shutdown -l -t 00")>
    Public Sub EachActionTurnsTheMonitorOffAndEndsInItsOwnRequest(action As String, request As String)
        Using run As New LegacyRun("savedAction=" & action, "savedMonOff=True", "savedShowSetup=False")
            Assert.True(run.Ended(60), run.Errors)
            Assert.Equal({request}, run.Output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries))
            Assert.Contains("0x112, 0xf170, 0x2", run.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub DisplayContinuouslyRepeatsUntilAbort()
        ' Mono traces each pass of Shown, so that a pass that never returns, and grows the stack, shows.
        Using run As New LegacyRun("--trace=M:Legacy.formLegacy:formLegacy_Shown", {"savedAction=Nothing", "savedDispCont=True", "savedShowSetup=False"})
            Assert.False(run.Ended(15))
            LegacyRun.Xdotool("W=$(xdotool search --sync --onlyvisible --name '^Legacy$' | head -1); eval $(xdotool getwindowgeometry --shell $W); " &
                              "xdotool mousemove --window $W $((WIDTH - 44)) $((HEIGHT - 13)) click 1")
            Assert.True(run.Ended(15), run.Errors)
            Assert.Contains("LEAVE: Legacy.formLegacy:formLegacy_Shown", run.Output)
        End Using
    End Sub

    <Fact>
    Public Sub FileExitSavesTheChoicesThatLoadPutBack()
        Using run As New LegacyRun("savedSystem=SAMARITAN", "savedAction=Restart", "savedFontColor=Gold")
            LegacyRun.Xdotool("W=$(xdotool search --sync --onlyvisible --name '^Legacy Setup$' | head -1); sleep 1; " &
                              "xdotool mousemove --window $W 20 68 click 1; sleep 1; " &
                              "xdotool mousemove --window $W 28 14 click 1; sleep 1; xdotool mousemove --window $W 61 68 click 1")
            Assert.True(run.Ended(30), run.Errors)
            Dim values As Dictionary(Of String, String) = XElement.Load(run.SettingsFile)...<setting>.ToDictionary(Function(s) s.@name, Function(s) s.<value>.Value)
            Assert.Equal("SAMARITAN", values("savedSystem"))
            Assert.Equal("Restart", values("savedAction"))
            Assert.Equal("Gold", values("savedFontColor"))
            Assert.Equal("0", values("savedCountdownSecondsIndex"))
            Assert.Equal("True", values("savedMonOff"))
        End Using
    End Sub

End Class
