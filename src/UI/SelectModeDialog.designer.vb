Imports DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.DataModel
Namespace UI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectModeDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectModeDialog))
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.grpMode = New System.Windows.Forms.GroupBox()
        Me.rdoIpv6Multicast = New System.Windows.Forms.RadioButton()
        Me.rdoIpv4Unicast = New System.Windows.Forms.RadioButton()
        Me.rdoIpv4Broadcast = New System.Windows.Forms.RadioButton()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.lnkHelp = New System.Windows.Forms.LinkLabel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpMode.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDescription
        '
        resources.ApplyResources(Me.lblDescription, "lblDescription")
        Me.lblDescription.Name = "lblDescription"
        '
        'grpMode
        '
        Me.grpMode.Controls.Add(Me.rdoIpv6Multicast)
        Me.grpMode.Controls.Add(Me.rdoIpv4Unicast)
        Me.grpMode.Controls.Add(Me.rdoIpv4Broadcast)
        resources.ApplyResources(Me.grpMode, "grpMode")
        Me.grpMode.Name = "grpMode"
        Me.grpMode.TabStop = False
        '
        'rdoIpv6Multicast
        '
        resources.ApplyResources(Me.rdoIpv6Multicast, "rdoIpv6Multicast")
        Me.rdoIpv6Multicast.Name = "rdoIpv6Multicast"
        Me.ToolTip1.SetToolTip(Me.rdoIpv6Multicast, resources.GetString("rdoIpv6Multicast.ToolTip"))
        Me.rdoIpv6Multicast.UseVisualStyleBackColor = True
        '
        'rdoIpv4Unicast
        '
        resources.ApplyResources(Me.rdoIpv4Unicast, "rdoIpv4Unicast")
        Me.rdoIpv4Unicast.Name = "rdoIpv4Unicast"
        Me.ToolTip1.SetToolTip(Me.rdoIpv4Unicast, resources.GetString("rdoIpv4Unicast.ToolTip"))
        Me.rdoIpv4Unicast.UseVisualStyleBackColor = True
        '
        'rdoIpv4Broadcast
        '
        resources.ApplyResources(Me.rdoIpv4Broadcast, "rdoIpv4Broadcast")
        Me.rdoIpv4Broadcast.Checked = True
        Me.rdoIpv4Broadcast.Name = "rdoIpv4Broadcast"
        Me.rdoIpv4Broadcast.TabStop = True
        Me.ToolTip1.SetToolTip(Me.rdoIpv4Broadcast, resources.GetString("rdoIpv4Broadcast.ToolTip"))
        Me.rdoIpv4Broadcast.UseVisualStyleBackColor = True
        '
        'pnlFooter
        '
        Me.pnlFooter.Controls.Add(Me.lnkHelp)
        Me.pnlFooter.Controls.Add(Me.btnCancel)
        Me.pnlFooter.Controls.Add(Me.btnOK)
        resources.ApplyResources(Me.pnlFooter, "pnlFooter")
        Me.pnlFooter.Name = "pnlFooter"
        '
        'lnkHelp
        '
        resources.ApplyResources(Me.lnkHelp, "lnkHelp")
        Me.lnkHelp.Name = "lnkHelp"
        Me.lnkHelp.TabStop = True
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, resources.GetString("btnCancel.ToolTip"))
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Name = "btnOK"
        Me.ToolTip1.SetToolTip(Me.btnOK, resources.GetString("btnOK.ToolTip"))
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'SelectModeDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.grpMode)
        Me.Controls.Add(Me.lblDescription)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SelectModeDialog"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = False
        Me.grpMode.ResumeLayout(False)
        Me.grpMode.PerformLayout()
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlFooter.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents grpMode As System.Windows.Forms.GroupBox
    Friend WithEvents rdoIpv4Broadcast As System.Windows.Forms.RadioButton
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lnkHelp As System.Windows.Forms.LinkLabel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents rdoIpv6Multicast As System.Windows.Forms.RadioButton
    Friend WithEvents rdoIpv4Unicast As System.Windows.Forms.RadioButton
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
End Namespace
