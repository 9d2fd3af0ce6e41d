Imports Xunit

Public Class MainWindowTests

    Public Sub New()
        ' Set before any MDIMain is made, since MDIMain creates the views.
        UsePrivateRegistry()
    End Sub

    <Fact>
    Public Sub LoadCreatesTheEightServiceViewsWithSmtpInFront()
        ' The default instance, as the application framework shows it.
        Dim oMain As MDIMain = Global.PelraDor.My.MyProject.Forms.MDIMain
        oMain.Show()
        ' Closed views stay out, because they are disposed.
        Dim oViews = oMain.MdiChildren.Cast(Of FrmActivity)().Where(Function(f) Not f.IsDisposed)

        ' ToDictionary throws on a duplicate service name, so a count of eight also shows that
        ' every name is distinct.
        Dim oTypes = oViews.ToDictionary(Function(f) f.ServiceName, Function(f) f.ServiceType)
        Assert.Equal(8, oTypes.Count)
        For Each oExpected In {("HTTPMAIL", 1), ("LS", 0), ("MTA", 3), ("POP", 1), ("POPC", 0), ("SF", 0), ("IMAP", 1), ("SMTP", 0)}
            Assert.Equal(oExpected.Item2, oTypes(oExpected.Item1))
        Next
        Assert.Equal("SMTP", CType(oMain.ActiveMdiChild, FrmActivity).ServiceName)
    End Sub

    <Fact>
    Public Sub ToolbarButtonBringsItsViewToFrontAndRebuildsItOnceClosed()
        Dim oMain As New MDIMain
        oMain.Show()
        Dim oSmtp As FrmActivity = oMain.ActiveMdiChild
        Dim oImap As FrmActivity = oMain.MdiChildren.Cast(Of FrmActivity)().Single(Function(f) f.ServiceName = "IMAP")

        ' Button8 is expected to bring up IMAP and Button1 SMTP.
        oMain._tbLogs_Button8.PerformClick()
        Assert.Same(oImap, oMain.ActiveMdiChild)
        oMain._tbLogs_Button1.PerformClick()
        Assert.Same(oSmtp, oMain.ActiveMdiChild)

        oImap.Close()
        ' The IMAP view was closed, so this click is expected to build a new one with the same
        ' service type and bring it to the front.
        oMain._tbLogs_Button8.PerformClick()
        Dim oRebuilt As FrmActivity = oMain.MdiChildren.Cast(Of FrmActivity)().Single(Function(f) f.ServiceName = "IMAP")
        Assert.NotSame(oImap, oRebuilt)
        Assert.Equal(1, oRebuilt.ServiceType)
        Assert.Same(oRebuilt, oMain.ActiveMdiChild)
        oMain.Close()
    End Sub

End Class
