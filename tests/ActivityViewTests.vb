Imports System.IO
Imports Xunit

''' <summary>A service view built as MDIMain builds it, reading folders and files of the test's own.</summary>
Public Class ActivityViewTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance of this class for each test, so every test gets its own view and
    ''' Dispose runs once per test.
    ''' </summary>
    Private ReadOnly oView As FrmActivity
    ''' <summary>
    ''' Filled in through the ByRef parameters of RegisterFolders with fresh folders, so no two
    ''' tests ever share log files.
    ''' </summary>
    Private sActivityDir As String
    Private sDebugDir As String

    ''' <summary>
    ''' The private registry path is set before the view is constructed, so no form can reach the
    ''' registry first.
    ''' </summary>
    Public Sub New()
        UsePrivateRegistry()
        oView = New FrmActivity
    End Sub

    ''' <summary>
    ''' Keeps the order the tests rely on: registry values first, then name and type, then
    ''' Initialise.
    ''' </summary>
    Private Sub Start(ByVal sServiceName As String, ByVal nServiceType As Integer, ByVal sKey As String)
        RegisterFolders(sKey, sActivityDir, sDebugDir)
        oView.ServiceName = sServiceName
        oView.ServiceType = nServiceType
        oView.Initialise()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oView.Dispose()
    End Sub

    <Fact>
    Public Sub ScanListsOnlyNewLinesLongerThanTenCharactersAndSelectsTheLast()
        ' Start is written out here so that a line can be added to the file before Initialise
        ' runs.
        RegisterFolders("Connectors\SMTP", sActivityDir, sDebugDir)
        Dim sFile As String = Path.Combine(sActivityDir, Today("SMTP-Activity-"))
        AppendLines(sFile, "written before Initialise")
        oView.ServiceName = "SMTP"
        oView.ServiceType = 0
        oView.Initialise()

        ' "0123456789" has exactly ten characters and is expected to be dropped, while
        ' "01234567890" has eleven and is kept.
        AppendLines(sFile, "first line after Initialise", "0123456789", "01234567890")
        ' The line written before Initialise is expected to be skipped, so only the two later
        ' lines qualify.
        oView.ScanFile()

        Assert.Equal({"first line after Initialise", "01234567890"}, oView.lstActivity.Items.Cast(Of String)())
        ' With two items listed, index 1 is the last line that was read.
        Assert.Equal(1, oView.lstActivity.SelectedIndex)
        Assert.Empty(oView.lstDebug.Items)
    End Sub

    <Fact>
    Public Sub DebugTabFollowsTheDebugFile()
        Start("IMAP", 1, "Services\IMAP")
        ' Index 1 is the debug tab, so the scan below is expected to read the debug file and leave
        ' the activity list alone.
        oView.tabLog.SelectedIndex = 1

        AppendLines(Path.Combine(sDebugDir, Today("IMAP-Debug-")), "debug line from the service")
        oView.ScanFile()

        Assert.Equal({"debug line from the service"}, oView.lstDebug.Items.Cast(Of String)())
        Assert.Empty(oView.lstActivity.Items)
    End Sub

    <Fact>
    Public Sub NoFileYetLeavesTheListEmptyThenReadsTheNewFileFromItsStart()
        Start("MTA", 3, "Agents\MTA")

        ' Today's file does not exist yet, so this scan has nothing to read.
        oView.ScanFile()
        Assert.Empty(oView.lstActivity.Items)

        AppendLines(Path.Combine(sActivityDir, Today("MTA-Activity-")), "first line of a new day")
        ' The file was created after the first scan, and its single 23-character line is expected
        ' in full.
        oView.ScanFile()
        Assert.Equal({"first line of a new day"}, oView.lstActivity.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub ANewDaysFileIsReadFromItsStart()
        Try
            ' POSIX signs are inverted, so Etc/GMT+12 is twelve hours behind UTC.
            UseTimeZone("Etc/GMT+12")
            Start("SMTP", 0, "Connectors\SMTP")
            AppendLines(Path.Combine(sActivityDir, Today("SMTP-Activity-")), "a longer line written late in the day")
            oView.ScanFile()

            ' 26 hours ahead of the first zone, so the date is always a later day.
            UseTimeZone("Etc/GMT-14")
            ' Today now returns the next day's name, so this line goes into a different file.
            AppendLines(Path.Combine(sActivityDir, Today("SMTP-Activity-")), "first line of the next day")
            oView.ScanFile()

            Assert.Equal({"a longer line written late in the day", "first line of the next day"}, oView.lstActivity.Items.Cast(Of String)())
        Finally
            ' TZ is process-wide, so the machine's zone is restored even when an assertion fails.
            UseTimeZone(Nothing)
        End Try
    End Sub

    <Theory>
    <InlineData("SMTP", 0, "Connectors\SMTP")>
    <InlineData("IMAP", 1, "Services\IMAP")>
    <InlineData("MTA", 3, "Agents\MTA")>
    <InlineData("POPC", 0, "Connectors\POP")>
    Public Sub FoldersAreLookedUpByServiceType(ByVal sServiceName As String, ByVal nServiceType As Integer, ByVal sKey As String)
        ' The folders are new GUID paths, so a matching result can only come from the values just
        ' written under sKey; POPC uses the key Connectors\POP.
        Start(sServiceName, nServiceType, sKey)

        Assert.Equal(sActivityDir, oView.GetActivityLoggingDirectory())
        Assert.Equal(sDebugDir, oView.GetDebugLoggingDirectory())
    End Sub

    <Theory>
    <InlineData("SF", "POC-")>
    <InlineData("HTTPMAIL", "HTTP-")>
    <InlineData("SMTP", "SMTP-")>
    Public Sub FileNamesCarryTheServicePrefixAndTodaysDate(ByVal sServiceName As String, ByVal sPrefix As String)
        Start(sServiceName, 0, "Connectors\" & sServiceName)

        ' The second argument 1 is expected to give the activity file name and 0 the debug file
        ' name. SF maps to the prefix POC- and HTTPMAIL to HTTP-.
        Assert.Equal(sActivityDir & "\" & Today(sPrefix & "Activity-"), oView.GetLogFileName(sServiceName, 1))
        Assert.Equal(sDebugDir & "\" & Today(sPrefix & "Debug-"), oView.GetLogFileName(sServiceName, 0))
    End Sub

    <Fact>
    Public Sub ClearEmptiesOnlyTheSelectedTabAndKeepsThePosition()
        Start("SMTP", 0, "Connectors\SMTP")
        ' PerformClick raises Click only on a control that can be selected, which needs the form
        ' to be shown.
        oView.Show()
        Dim sActivityFile As String = Path.Combine(sActivityDir, Today("SMTP-Activity-"))
        AppendLines(sActivityFile, "activity line before Clear")
        oView.ScanFile()
        oView.tabLog.SelectedIndex = 1
        AppendLines(Path.Combine(sDebugDir, Today("SMTP-Debug-")), "debug line before Clear")
        oView.ScanFile()
        oView.tabLog.SelectedIndex = 0

        ' Clear is pressed with the activity tab selected.
        oView.CmdClear.PerformClick()
        AppendLines(sActivityFile, "activity line after Clear")
        oView.ScanFile()

        ' Only the line written after Clear appears, so the file is not read again from its start.
        Assert.Equal({"activity line after Clear"}, oView.lstActivity.Items.Cast(Of String)())
        Assert.Equal({"debug line before Clear"}, oView.lstDebug.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub PauseStopsTheTimerAndResumeRestartsIt()
        Start("SMTP", 0, "Connectors\SMTP")
        oView.Show()

        ' The first click pauses and the second resumes; the ampersand marks the access key.
        oView.CmdStatus.PerformClick()
        Assert.False(oView.Timer1.Enabled)
        Assert.Equal("&Resume", oView.CmdStatus.Text)

        oView.CmdStatus.PerformClick()
        Assert.True(oView.Timer1.Enabled)
        Assert.Equal("&Pause", oView.CmdStatus.Text)
    End Sub

End Class
