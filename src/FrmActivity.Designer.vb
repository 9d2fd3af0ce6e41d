<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmActivity
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmActivity))
        Me.CmdClear = New System.Windows.Forms.Button
        Me.chkLastRow = New System.Windows.Forms.CheckBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdStatus = New System.Windows.Forms.Button
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.tabLog = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.lstActivity = New System.Windows.Forms.ListBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lstDebug = New System.Windows.Forms.ListBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tabLog.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdClear
        '
        Me.CmdClear.BackColor = System.Drawing.SystemColors.Control
        Me.CmdClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdClear.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdClear.Location = New System.Drawing.Point(7, 5)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdClear.Size = New System.Drawing.Size(65, 25)
        Me.CmdClear.TabIndex = 0
        Me.CmdClear.Text = "&Clear"
        Me.CmdClear.UseVisualStyleBackColor = False
        '
        'chkLastRow
        '
        Me.chkLastRow.BackColor = System.Drawing.SystemColors.Control
        Me.chkLastRow.Checked = True
        Me.chkLastRow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLastRow.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLastRow.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLastRow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLastRow.Location = New System.Drawing.Point(156, 9)
        Me.chkLastRow.Name = "chkLastRow"
        Me.chkLastRow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLastRow.Size = New System.Drawing.Size(225, 19)
        Me.chkLastRow.TabIndex = 4
        Me.chkLastRow.Text = "Keep last row visible"
        Me.chkLastRow.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 3000
        '
        'CmdStatus
        '
        Me.CmdStatus.BackColor = System.Drawing.SystemColors.Control
        Me.CmdStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdStatus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdStatus.Location = New System.Drawing.Point(78, 5)
        Me.CmdStatus.Name = "CmdStatus"
        Me.CmdStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdStatus.Size = New System.Drawing.Size(65, 25)
        Me.CmdStatus.TabIndex = 1
        Me.CmdStatus.Text = "&Pause"
        Me.CmdStatus.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 676.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.tabLog, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(676, 349)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'tabLog
        '
        Me.tabLog.Controls.Add(Me.TabPage1)
        Me.tabLog.Controls.Add(Me.TabPage2)
        Me.tabLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabLog.Location = New System.Drawing.Point(3, 43)
        Me.tabLog.Name = "tabLog"
        Me.tabLog.SelectedIndex = 0
        Me.tabLog.Size = New System.Drawing.Size(670, 303)
        Me.tabLog.TabIndex = 7
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lstActivity)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(662, 276)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Activity Log"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lstActivity
        '
        Me.lstActivity.BackColor = System.Drawing.SystemColors.Window
        Me.lstActivity.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstActivity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstActivity.Font = New System.Drawing.Font("Lucida Console", 8.0!)
        Me.lstActivity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstActivity.IntegralHeight = False
        Me.lstActivity.ItemHeight = 11
        Me.lstActivity.Location = New System.Drawing.Point(3, 3)
        Me.lstActivity.Name = "lstActivity"
        Me.lstActivity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstActivity.Size = New System.Drawing.Size(656, 270)
        Me.lstActivity.TabIndex = 5
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lstDebug)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(662, 276)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Debug Log"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lstDebug
        '
        Me.lstDebug.BackColor = System.Drawing.SystemColors.Window
        Me.lstDebug.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstDebug.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstDebug.Font = New System.Drawing.Font("Lucida Console", 8.0!)
        Me.lstDebug.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstDebug.IntegralHeight = False
        Me.lstDebug.ItemHeight = 11
        Me.lstDebug.Location = New System.Drawing.Point(3, 3)
        Me.lstDebug.Name = "lstDebug"
        Me.lstDebug.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstDebug.Size = New System.Drawing.Size(656, 270)
        Me.lstDebug.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CmdStatus)
        Me.Panel1.Controls.Add(Me.chkLastRow)
        Me.Panel1.Controls.Add(Me.CmdClear)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(413, 34)
        Me.Panel1.TabIndex = 8
        '
        'FrmActivity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(676, 349)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "FrmActivity"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "CylaTia Service Activity"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.tabLog.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents CmdClear As System.Windows.Forms.Button
    Public WithEvents chkLastRow As System.Windows.Forms.CheckBox
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents CmdStatus As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tabLog As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents lstDebug As System.Windows.Forms.ListBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents lstActivity As System.Windows.Forms.ListBox
End Class
