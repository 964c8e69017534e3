''' <summary>
''' The built Legacy.exe run as a process of its own under this display, as the README starts it:
''' stubs/ first on PATH, MONO_IOMAP=all, and a home of its own that holds the given saved settings.
''' </summary>
Friend Class LegacyRun
    Implements IDisposable

    Private Shared ReadOnly Exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Legacy.exe")
    Friend Shared ReadOnly Stubs As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))

    Friend ReadOnly Home As String = Path.Combine(Path.GetTempPath(), "legacy-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _process As Process
    Private ReadOnly _out, _err As Task(Of String)

    ''' <param name="settings">name=value pairs for the user.config that My.Settings reads.</param>
    Sub New(ParamArray settings() As String)
        Me.New("", settings)
    End Sub

    ''' <param name="monoOptions">Options for Mono's runtime, such as a --trace, whose lines go to standard output.</param>
    Sub New(monoOptions As String, settings As String())
        Directory.CreateDirectory(Path.GetDirectoryName(SettingsFile))
        File.WriteAllText(SettingsFile,
            "<configuration><configSections><sectionGroup name=""userSettings"" type=""System.Configuration.UserSettingsGroup, System"">" &
            "<section name=""Legacy.My.MySettings"" type=""System.Configuration.ClientSettingsSection, System"" /></sectionGroup></configSections>" &
            "<userSettings><Legacy.My.MySettings>" &
            String.Concat(settings.Select(Function(s) String.Format("<setting name=""{0}"" serializeAs=""String""><value>{1}</value></setting>", s.Split("="c)))) &
            "</Legacy.My.MySettings></userSettings></configuration>")

        Dim info As New ProcessStartInfo("mono", """" & Exe & """") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        info.EnvironmentVariables("HOME") = Home
        info.EnvironmentVariables.Remove("XDG_DATA_HOME")
        info.EnvironmentVariables("PATH") = Stubs & ":" & Environment.GetEnvironmentVariable("PATH")
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        info.EnvironmentVariables("MONO_ENV_OPTIONS") = monoOptions
        _process = Process.Start(info)
        _out = _process.StandardOutput.ReadToEndAsync()
        _err = _process.StandardError.ReadToEndAsync()
    End Sub

    ''' <summary>Mono's settings provider keeps Legacy.exe's user.config in a folder named after the SHA-1 of the exe's URL.</summary>
    Friend ReadOnly Property SettingsFile As String
        Get
            Dim hash As Byte() = Security.Cryptography.SHA1.Create().ComputeHash(Text.Encoding.UTF8.GetBytes(New Uri(Exe).AbsoluteUri))
            Return Path.Combine(Home, ".local", "share", "ALRORIO Software", "Legacy.exe_Url_" & BitConverter.ToString(hash).Replace("-", "").ToLowerInvariant(), "user.config")
        End Get
    End Property

    ''' <summary>True when the process ended by itself with exit code 0 within the time.</summary>
    Friend Function Ended(seconds As Integer) As Boolean
        Return _process.WaitForExit(seconds * 1000) AndAlso _process.ExitCode = 0
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _process.HasExited Then _process.Kill() : _process.WaitForExit()
        _process.Dispose()
        Directory.Delete(Home, True)
    End Sub

    ''' <summary>What the process printed; to be read once it has ended.</summary>
    Friend ReadOnly Property Output As String
        Get
            Return _out.Result
        End Get
    End Property

    ''' <summary>What the process printed to standard error, or a note that it is still running.</summary>
    Friend ReadOnly Property Errors As String
        Get
            Return If(_process.HasExited, _err.Result, "still running")
        End Get
    End Property

    ''' <summary>Runs xdotool commands against this display, through bash for the window arithmetic, for 30 seconds at most.</summary>
    Friend Shared Sub Xdotool(commands As String)
        Using shell As Process = Process.Start(New ProcessStartInfo("timeout", "30 bash -c """ & commands & """") With {.UseShellExecute = False})
            shell.WaitForExit()
        End Using
    End Sub

End Class
