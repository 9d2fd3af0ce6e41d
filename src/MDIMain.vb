' Builds an MDI container that hosts one FrmActivity child per mail service and lets toolbar
' buttons bring each child forward. On load every child is created, named and typed, then given
' this form as MDI parent and initialised, but only the SMTP child is explicitly shown. Each
' service's form is kept in its own field, and ShowActivityForm writes a rebuilt form back into
' that field when the old one has been disposed. Each service name is tied to a fixed ServiceType
' number that is set in two places and must agree.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class MDIMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed as Object, so members such as ServiceName and Initialise are bound late, which Option
    ''' Strict Off permits.
    ''' </summary>
    Private frmHTTPMailActivity As Object
    Private frmLSActivity As Object
    Private frmMTAActivity As Object
    Private frmPOPActivity As Object
    Private frmPOPCActivity As Object
    Private frmSMTPActivity As Object
    Private frmSFActivity As Object
    Private frmIMAPActivity As Object

    ''' <summary>
    ''' Each Start routine creates a new child and sets its name and type before Initialise runs;
    ''' the form is not shown here. The type given here must match the one its toolbar handler
    ''' passes, e.g. HTTPMAIL uses 1 in both places.
    ''' </summary>
    Private Sub StartHTTPMail()
        frmHTTPMailActivity = New FrmActivity

        With frmHTTPMailActivity
            .ServiceName = "HTTPMAIL"
            .ServiceType = 1
            .mdiparent = Me
            .windowstate = FormWindowState.Maximized
            .Initialise()
        End With

    End Sub

    Private Sub StartLS()
        frmLSActivity = New FrmActivity

        With frmLSActivity
            .ServiceName = "LS"
            .ServiceType = 0
            .mdiparent = Me
            .windowstate = FormWindowState.Maximized
            .Initialise()
        End With

    End Sub

    Private Sub StartMTA()
        frmMTAActivity = New FrmActivity

        With frmMTAActivity
            .ServiceName = "MTA"
            .ServiceType = 3
            .mdiparent = Me
            .windowstate = FormWindowState.Maximized
            .Initialise()
        End With

    End Sub

    Private Sub StartPOP()
        frmPOPActivity = New FrmActivity

        With frmPOPActivity
            .ServiceName = "POP"
            .ServiceType = 1
            .mdiparent = Me
            .windowstate = FormWindowState.Maximized
            .Initialise()
        End With

    End Sub

    Private Sub StartPOPC()
        frmPOPCActivity = New FrmActivity

        With frmPOPCActivity
            .ServiceName = "POPC"
            .ServiceType = 0
            .mdiparent = Me
            .windowstate = FormWindowState.Maximized
            .Initialise()
        End With

    End Sub

    Private Sub StartSMTP()
        frmSMTPActivity = New FrmActivity

        With frmSMTPActivity
            .ServiceName = "SMTP"
            .ServiceType = 0
            .mdiparent = Me
            .windowstate = FormWindowState.Maximized
            .Initialise()
        End With

    End Sub

    Private Sub StartSF()
        frmSFActivity = New FrmActivity

        With frmSFActivity
            .ServiceName = "SF"
            .ServiceType = 0
            .mdiparent = Me
            .windowstate = FormWindowState.Maximized
            .Initialise()
        End With

    End Sub

    Private Sub StartIMAP()
        ' Only the IMAP routine reuses an existing instance; at load the field is still Nothing,
        ' so a form is created as for the others.
        If frmIMAPActivity Is Nothing Then
            frmIMAPActivity = New FrmActivity
        End If


        With frmIMAPActivity
            .ServiceName = "IMAP"
            .ServiceType = 1
            .mdiparent = Me
            .windowstate = FormWindowState.Maximized
            .Initialise()
        End With

    End Sub

    ''' <summary>
    ''' SMTP is started last and is the only child that load makes visible; the others stay hidden
    ''' until their toolbar button is clicked.
    ''' </summary>
    Private Sub MDIMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.StartHTTPMail()
        Me.StartLS()
        Me.StartMTA()
        Me.StartPOP()
        Me.StartPOPC()
        Me.StartSF()
        Me.StartIMAP()
        Me.StartSMTP()

        'Maximize and show the SMTP form ..
        frmSMTPActivity.windowstate = FormWindowState.Maximized
        frmSMTPActivity.show()
        frmSMTPActivity.bringtofront()
        frmSMTPActivity.visible = True
        frmSMTPActivity.activate()

        'Refresh the MDIMain so that it shows the menu items of the children immediately
        Me.Width = Me.Width + 1
        Me.Width = Me.Width - 1
    End Sub

    ''' <summary>
    ''' The fields are Object while this parameter is FrmActivity, so VB passes a converted
    ''' temporary and copies it back afterwards; a form rebuilt here therefore replaces the one
    ''' stored in the caller's field.
    ''' </summary>
    Private Sub ShowActivityForm(ByRef oForm As PelraDor.FrmActivity, ByVal sServiceName As String, ByVal nType As Integer)

        ' A disposed child, for example one the user closed, cannot be shown again, so a new one
        ' is built from the same name and type. Closing the POP window and clicking Button3
        ' creates a fresh POP form with type 1.
        If oForm.IsDisposed = True Or oForm Is Nothing Then
            oForm = New FrmActivity

            With oForm
                .ServiceName = sServiceName
                .ServiceType = nType
                .MdiParent = Me
                .WindowState = FormWindowState.Maximized
                .Initialise()
                .Show()
            End With

            oForm.BringToFront()
            oForm.Visible = True
            'Refresh MDIMain ..
            Me.Width = Me.Width + 1
            Me.Width = Me.Width - 1
        Else
            ' Setting Visible here also displays children that were created at load but never
            ' shown.
            oForm.BringToFront()
            oForm.Visible = True
            ' Mono's MDI client shows an already visible, maximized view in front only once it is activated.
            oForm.Activate()
        End If


    End Sub

    Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        ' End stops the application after Close returns, so the process exits even if a closing
        ' handler keeps the form open.
        Me.Close()
        End
    End Sub

    Public Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        MsgBox("CylaTia Activity Monitor (Version 3.0)", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "CylaTia Activity Monitor")
    End Sub

    ''' <summary>
    ''' Button numbers do not follow service order: 1 SMTP, 2 MTA, 3 POP, 4 SF, 5 HTTPMAIL, 6 POPC,
    ''' 7 LS, 8 IMAP.
    ''' </summary>
    Private Sub _tbLogs_Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _tbLogs_Button3.Click
        ShowActivityForm(frmPOPActivity, "POP", 1)
    End Sub

    Private Sub _tbLogs_Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _tbLogs_Button1.Click
        ShowActivityForm(frmSMTPActivity, "SMTP", 0)
    End Sub

    Private Sub _tbLogs_Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _tbLogs_Button2.Click
        ShowActivityForm(frmMTAActivity, "MTA", 3)
    End Sub

    Private Sub _tbLogs_Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _tbLogs_Button4.Click
        ShowActivityForm(frmSFActivity, "SF", 0)
    End Sub

    Private Sub _tbLogs_Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _tbLogs_Button5.Click
        ShowActivityForm(frmHTTPMailActivity, "HTTPMAIL", 1)
    End Sub

    Private Sub _tbLogs_Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _tbLogs_Button6.Click
        ShowActivityForm(frmPOPCActivity, "POPC", 0)
    End Sub

    Private Sub _tbLogs_Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _tbLogs_Button7.Click
        ShowActivityForm(frmLSActivity, "LS", 0)
    End Sub

    Private Sub _tbLogs_Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _tbLogs_Button8.Click
        ShowActivityForm(frmIMAPActivity, "IMAP", 1)
    End Sub
End Class
