' Tails a service's daily activity and debug log files into two list boxes on a tabbed MDI child
' form. The caller sets ServiceName, ServiceType and LoadHistoricData and then calls Initialise.
' Initialise reads both log directories from the registry and records a starting byte position for
' each day's file. Each Timer1 tick calls ScanFile, which opens the file for the selected tab,
' seeks to that tab's saved position, appends new lines and stores the file length as the next
' position. The file name and position are kept separately for each log, so reading one log never
' moves the other's position.
Option Explicit On 

Friend Class FrmActivity
    Inherits System.Windows.Forms.Form
    Public UpdateInterval As Integer
    Public ServiceName As String
    Public ServiceType As Integer
    Public LoadHistoricData As Boolean
    Private DebugLoggingDirectory As String
    Private ActivityLoggingDirectory As String
    ''' <summary>
    ''' This is the 1-based byte position passed to Seek on the next scan of the activity file. It
    ''' is set to 1 for a new file and to the file length after each read.
    ''' </summary>
    Private CurrentDebugFilePos As Long
    Private CurrentActivityFilePos As Long
    ''' <summary>
    ''' This is the file that the matching position belongs to. A different name from
    ''' GetActiveFilename means the date has rolled over.
    ''' </summary>
    Private CurrentDebugFileName As String
    Private CurrentActivityFileName As String
    Private nCurrentView As Short
    ''' <summary>
    ''' Reads the Activity Log Directory value for this service from the registry. ServiceType
    ''' chooses the subkey: Connectors for 0, Services for 1, and Agents for 2 or any other value.
    ''' POPC shares the POP key, and the result is an empty string when the key exists but the value
    ''' does not.
    ''' </summary>
    Public Function GetActivityLoggingDirectory() As String
        Dim sKey As String
        Select Case ServiceName
            Case "POPC"
                sKey = "POP"
            Case Else
                sKey = ServiceName
        End Select
        Select Case ServiceType
            Case 0
                GetActivityLoggingDirectory = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\CylaTia\CylaTia\Connectors\" & sKey, "Activity Log Directory", "")
            Case 1
                GetActivityLoggingDirectory = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\CylaTia\CylaTia\Services\" & sKey, "Activity Log Directory", "")
            Case 2
                GetActivityLoggingDirectory = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\CylaTia\CylaTia\Agents\" & sKey, "Activity Log Directory", "")
            Case Else
                GetActivityLoggingDirectory = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\CylaTia\CylaTia\Agents\" & sKey, "Activity Log Directory", "")
        End Select
    End Function
    ''' <summary>
    ''' Uses the same key selection as GetActivityLoggingDirectory, but reads the Debug Log File
    ''' Directory value.
    ''' </summary>
    Public Function GetDebugLoggingDirectory() As String
        Dim sKey As String
        Select Case ServiceName
            Case "POPC"
                sKey = "POP"
            Case Else
                sKey = ServiceName
        End Select
        Select Case ServiceType
            Case 0
                GetDebugLoggingDirectory = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\CylaTia\CylaTia\Connectors\" & sKey, "Debug Log File Directory", "")
            Case 1
                GetDebugLoggingDirectory = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\CylaTia\CylaTia\Services\" & sKey, "Debug Log File Directory", "")
            Case 2
                GetDebugLoggingDirectory = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\CylaTia\CylaTia\Agents\" & sKey, "Debug Log File Directory", "")
            Case Else
                GetDebugLoggingDirectory = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\CylaTia\CylaTia\Agents\" & sKey, "Debug Log File Directory", "")
        End Select
    End Function
    ''' <summary>
    ''' Tab 0 shows the activity log, and any other tab index maps to the debug log.
    ''' </summary>
    Public Function GetActiveFilename() As String
        If Me.tabLog.SelectedIndex = 0 Then
            GetActiveFilename = GetLogFileName(Me.ServiceName, 1)
        Else
            GetActiveFilename = GetLogFileName(Me.ServiceName, 0)
        End If
    End Function

    ''' <summary>
    ''' Builds today's file name from the directory cached by Initialise, a per-service prefix and
    ''' the current date as yyMMdd. lType 1 gives the activity log and any other value gives the
    ''' debug log. For example, HTTPMAIL activity becomes
    ''' &lt;dir&gt;\HTTP-Activity-&lt;yyMMdd&gt;.log, and SF uses the POC prefix. Because the date
    ''' is read on every call, the name changes at midnight.
    ''' </summary>
    Function GetLogFileName(ByVal sServiceName As String, ByVal lType As Integer) As String
        If lType = 1 Then
            Select Case sServiceName
                Case "HTTPMAIL"
                    GetLogFileName = ActivityLoggingDirectory & "\HTTP-Activity-" & System.DateTime.Now.ToString("yyMMdd") & ".log"
                Case "POP"
                    GetLogFileName = ActivityLoggingDirectory & "\POP-Activity-" & System.DateTime.Now.ToString("yyMMdd") & ".log"
                Case "MTA"
                    GetLogFileName = ActivityLoggingDirectory & "\MTA-Activity-" & System.DateTime.Now.ToString("yyMMdd") & ".log"
                Case "SF"
                    GetLogFileName = ActivityLoggingDirectory & "\POC-Activity-" & System.DateTime.Now.ToString("yyMMdd") & ".log"
                Case "LS"
                    GetLogFileName = ActivityLoggingDirectory & "\LS-Activity-" & System.DateTime.Now.ToString("yyMMdd") & ".log"
                Case "IMAP"
                    GetLogFileName = ActivityLoggingDirectory & "\IMAP-Activity-" & System.DateTime.Now.ToString("yyMMdd") & ".log"
                Case Else
                    ' Service names not listed here use the form's ServiceName field as the
                    ' prefix.
                    GetLogFileName = ActivityLoggingDirectory & "\" & ServiceName & "-Activity-" & System.DateTime.Now.ToString("yyMMdd") & ".log"
            End Select
        Else
            Select Case sServiceName
                Case "HTTPMAIL"
                    GetLogFileName = DebugLoggingDirectory & "\HTTP-Debug-" & System.DateTime.Now.ToString("yyMMdd") & ".log"
                Case "POP"
                    GetLogFileName = DebugLoggingDirectory & "\POP-Debug-" & System.DateTime.Now.ToString("yyMMdd") & ".log"
                Case "MTA"
                    GetLogFileName = DebugLoggingDirectory & "\MTA-Debug-" & System.DateTime.Now.ToString("yyMMdd") & ".log"
                Case "SF"
                    GetLogFileName = DebugLoggingDirectory & "\POC-Debug-" & System.DateTime.Now.ToString("yyMMdd") & ".log"
                Case "LS"
                    GetLogFileName = DebugLoggingDirectory & "\LS-Debug-" & System.DateTime.Now.ToString("yyMMdd") & ".log"
                Case "IMAP"
                    GetLogFileName = DebugLoggingDirectory & "\IMAP-Debug-" & System.DateTime.Now.ToString("yyMMdd") & ".log"
                Case Else
                    GetLogFileName = DebugLoggingDirectory & "\" & ServiceName & "-Debug-" & System.DateTime.Now.ToString("yyMMdd") & ".log"
            End Select
        End If
    End Function

    ''' <summary>
    ''' A value of 1 selects the activity file, and every other value, including the 2 used by
    ''' callers here, selects the debug file.
    ''' </summary>
    Function GetFileName(ByRef nType As Integer) As String
        If nType = 1 Then
            GetFileName = GetLogFileName(ServiceName, 1)
        Else
            GetFileName = GetLogFileName(ServiceName, 0)
        End If
    End Function

    ''' <summary>
    ''' Appends the lines added since the last scan to the list for the selected tab. Only that
    ''' tab's file is read, so the other log catches up the next time its tab is selected during a
    ''' scan.
    ''' </summary>
    Function ScanFile() As Integer
        Dim sLine As String
        Dim nFileNo As Integer
        Dim fActivity As Boolean
        Dim sFileName As String
        If Me.tabLog.SelectedIndex = 0 Then
            fActivity = True
        Else
            fActivity = False
        End If
        ' A new day's file is read from its start, not from the position saved in the last one.
        sFileName = GetActiveFilename
        If fActivity And sFileName <> CurrentActivityFileName Then
            CurrentActivityFileName = sFileName
            CurrentActivityFilePos = 1
        ElseIf Not fActivity And sFileName <> CurrentDebugFileName Then
            CurrentDebugFileName = sFileName
            CurrentDebugFilePos = 1
        End If
        Try
            ' Shared read access lets the service keep writing to the file while it is being read.
            nFileNo = FreeFile()
            FileOpen(nFileNo, sFileName, Microsoft.VisualBasic.OpenMode.Input, OpenAccess.Read, OpenShare.Shared)

            If fActivity Then
                ' Positions are 1-based, so a position of 1 means the start of the file.
                Seek(nFileNo, CurrentActivityFilePos)
            Else
                Seek(nFileNo, CurrentDebugFilePos)
            End If

            Do Until EOF(nFileNo)
                sLine = LineInput(nFileNo)
                ' Lines of ten characters or fewer, including blank lines, are skipped.
                If Len(sLine) > 10 Then
                    If fActivity Then
                        lstActivity.Items.Add(sLine)
                    Else
                        lstDebug.Items.Add(sLine)
                    End If
                End If
            Loop

            ' When the box is checked, selecting the last item keeps the newest line in view.
            If chkLastRow.CheckState = System.Windows.Forms.CheckState.Checked Then
                If fActivity Then
                    lstActivity.SelectedIndex = lstActivity.Items.Count - 1
                Else
                    lstDebug.SelectedIndex = lstDebug.Items.Count - 1
                End If
            End If

            If fActivity Then
                ' The file length becomes the starting position for the next scan.
                CurrentActivityFilePos = LOF(nFileNo)
            Else
                CurrentDebugFilePos = LOF(nFileNo)
            End If
            ' Any error, such as today's file not existing yet, ends the scan silently and leaves
            ' the saved positions unchanged. The file is closed either way.
        Catch pException As System.Exception
        Finally
            FileClose(nFileNo)
        End Try
    End Function
    ''' <summary>
    ''' Returns the current length of today's activity file, so that Initialise starts tailing after
    ''' the existing content. If the file can't be read, for example because it doesn't exist yet,
    ''' the result is 1, the start of the file.
    ''' </summary>
    Function GetLastActivityForActivity() As Long
        Try
            Dim pInfo As System.IO.FileInfo
            pInfo = New System.IO.FileInfo(GetFileName(1))
            GetLastActivityForActivity = pInfo.Length
        Catch pException As System.Exception
            GetLastActivityForActivity = 1
        End Try
    End Function
    ''' <summary>
    ''' Does the same for today's debug file.
    ''' </summary>
    Function GetLastActivityForDebug() As Long
        Try
            Dim pInfo As System.IO.FileInfo
            pInfo = New System.IO.FileInfo(GetFileName(2))
            GetLastActivityForDebug = pInfo.Length
        Catch pException As System.Exception
            GetLastActivityForDebug = 1
        End Try
    End Function
    ''' <summary>
    ''' Must run after ServiceName, ServiceType and LoadHistoricData are set and before the timer
    ''' scans, because GetLogFileName reads the directory fields filled here. With LoadHistoricData,
    ''' both positions start at 1 and one immediate scan loads the selected tab's whole file.
    ''' Otherwise, positions start at the current file lengths, so only new lines appear.
    ''' </summary>
    Public Sub Initialise()
        DebugLoggingDirectory = GetDebugLoggingDirectory()
        ActivityLoggingDirectory = GetActivityLoggingDirectory()
        CurrentActivityFileName = GetFileName(1)
        CurrentDebugFileName = GetFileName(2)

        If LoadHistoricData Then
            CurrentActivityFilePos = 1
            CurrentDebugFilePos = 1
            ScanFile()
        Else
            CurrentActivityFilePos = GetLastActivityForActivity()
            CurrentDebugFilePos = GetLastActivityForDebug()
        End If
    End Sub
    ''' <summary>
    ''' Clears only the visible list. The saved positions are left alone, so cleared lines are not
    ''' read again.
    ''' </summary>
    Private Sub CmdClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdClear.Click
        If Me.tabLog.SelectedIndex = 0 Then
            Me.lstActivity.Items.Clear()
        Else
            Me.lstDebug.Items.Clear()
        End If

    End Sub
    ''' <summary>
    ''' Toggles the timer that drives ScanFile and changes the caption to the action the button will
    ''' take next.
    ''' </summary>
    Private Sub CmdStatus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdStatus.Click
        If Timer1.Enabled Then
            Timer1.Enabled = False
            Me.CmdStatus.Text = "&Resume"
        Else
            Timer1.Enabled = True
            Me.CmdStatus.Text = "&Pause"
        End If
    End Sub
    Private Sub FrmActivity_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Text = ServiceName & "-CylaTia Service Activity"
    End Sub
    ''' <summary>
    ''' Handles both lists and shows the selected line's full text in a message box, which helps
    ''' with entries too long to read in the list.
    ''' </summary>
    Private Sub lstActivity_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstActivity.DoubleClick, lstDebug.DoubleClick
        If Me.tabLog.SelectedIndex = 0 Then
            MsgBox(Me.lstActivity.Text, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text & " (Detail)")
        Else
            MsgBox(Me.lstDebug.Text, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text & " (Detail)")
        End If
    End Sub
    ''' <summary>
    ''' Each tick reads new lines for the selected tab only.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ScanFile()
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The form becomes a child of MDIMain, and MDIMain is shown so the child has a visible
        ' container.
        Me.MdiParent = MDIMain
        MDIMain.Show()
    End Sub
End Class
