Imports System.IO
Imports Microsoft.Win32

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Points Mono's registry at a temporary folder, and registers log folders of the test's own
''' there, as the mail server's services would.
''' </summary>
Module TestEnvironment

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "PelraDor.Tests-" & Guid.NewGuid().ToString("N"))

    ''' <summary>Call before the first form is made: Mono reads MONO_REGISTRY_PATH once, at the first lookup.</summary>
    Sub UsePrivateRegistry()
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Root, "registry"))
    End Sub

    ''' <summary>Registers fresh activity and debug folders under the given key, e.g. "Connectors\SMTP".</summary>
    Sub RegisterFolders(ByVal sKey As String, ByRef sActivityDir As String, ByRef sDebugDir As String)
        sActivityDir = Directory.CreateDirectory(Path.Combine(Root, Guid.NewGuid().ToString("N"), "activity")).FullName
        sDebugDir = Directory.CreateDirectory(Path.Combine(Root, Guid.NewGuid().ToString("N"), "debug")).FullName
        Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\CylaTia\CylaTia\" & sKey, "Activity Log Directory", sActivityDir)
        Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\CylaTia\CylaTia\" & sKey, "Debug Log File Directory", sDebugDir)
    End Sub

    Function Today(ByVal sPrefix As String) As String
        Return sPrefix & DateTime.Now.ToString("yyMMdd") & ".log"
    End Function

    ''' <summary>Moves the clock of DateTime.Now to the zone given, or back to the machine's own for Nothing.</summary>
    Sub UseTimeZone(ByVal sZone As String)
        Environment.SetEnvironmentVariable("TZ", sZone)
        TimeZoneInfo.ClearCachedData()
    End Sub

    Sub AppendLines(ByVal sFile As String, ParamArray sLines() As String)
        File.AppendAllText(sFile, String.Join(vbCrLf, sLines) & vbCrLf)
    End Sub

End Module
