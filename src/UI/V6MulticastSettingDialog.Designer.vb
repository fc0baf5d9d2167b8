Namespace UI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class V6MulticastSettingDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(V6MulticastSettingDialog))
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.lnkHelp = New System.Windows.Forms.LinkLabel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.grpAddress = New System.Windows.Forms.GroupBox()
        Me.lblPortRange = New System.Windows.Forms.Label()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.lblIP = New System.Windows.Forms.Label()
        Me.grpSNMPv1 = New System.Windows.Forms.GroupBox()
        Me.txtCommunity = New System.Windows.Forms.TextBox()
        Me.lblCommunity = New System.Windows.Forms.Label()
        Me.grpSNMPv3 = New System.Windows.Forms.GroupBox()
        Me.txtContext = New System.Windows.Forms.TextBox()
        Me.lblContextName = New System.Windows.Forms.Label()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.lblDiscovery = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.pnlFooter.SuspendLayout()
        Me.grpAddress.SuspendLayout()
        Me.grpSNMPv1.SuspendLayout()
        Me.grpSNMPv3.SuspendLayout()
        Me.SuspendLayout()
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
        Me.btnOK.Name = "btnOK"
        Me.ToolTip1.SetToolTip(Me.btnOK, resources.GetString("btnOK.ToolTip"))
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblDescription
        '
        resources.ApplyResources(Me.lblDescription, "lblDescription")
        Me.lblDescription.Name = "lblDescription"
        '
        'grpAddress
        '
        Me.grpAddress.Controls.Add(Me.lblPortRange)
        Me.grpAddress.Controls.Add(Me.txtPort)
        Me.grpAddress.Controls.Add(Me.lblPort)
        Me.grpAddress.Controls.Add(Me.txtIP)
        Me.grpAddress.Controls.Add(Me.lblIP)
        resources.ApplyResources(Me.grpAddress, "grpAddress")
        Me.grpAddress.Name = "grpAddress"
        Me.grpAddress.TabStop = False
        '
        'lblPortRange
        '
        resources.ApplyResources(Me.lblPortRange, "lblPortRange")
        Me.lblPortRange.Name = "lblPortRange"
        '
        'txtPort
        '
        resources.ApplyResources(Me.txtPort, "txtPort")
        Me.txtPort.Name = "txtPort"
        Me.ToolTip1.SetToolTip(Me.txtPort, resources.GetString("txtPort.ToolTip"))
        '
        'lblPort
        '
        resources.ApplyResources(Me.lblPort, "lblPort")
        Me.lblPort.Name = "lblPort"
        '
        'txtIP
        '
        resources.ApplyResources(Me.txtIP, "txtIP")
        Me.txtIP.Name = "txtIP"
        Me.ToolTip1.SetToolTip(Me.txtIP, resources.GetString("txtIP.ToolTip"))
        '
        'lblIP
        '
        resources.ApplyResources(Me.lblIP, "lblIP")
        Me.lblIP.Name = "lblIP"
        '
        'grpSNMPv1
        '
        Me.grpSNMPv1.Controls.Add(Me.txtCommunity)
        Me.grpSNMPv1.Controls.Add(Me.lblCommunity)
        resources.ApplyResources(Me.grpSNMPv1, "grpSNMPv1")
        Me.grpSNMPv1.Name = "grpSNMPv1"
        Me.grpSNMPv1.TabStop = False
        '
        'txtCommunity
        '
        resources.ApplyResources(Me.txtCommunity, "txtCommunity")
        Me.txtCommunity.Name = "txtCommunity"
        Me.ToolTip1.SetToolTip(Me.txtCommunity, resources.GetString("txtCommunity.ToolTip"))
        '
        'lblCommunity
        '
        resources.ApplyResources(Me.lblCommunity, "lblCommunity")
        Me.lblCommunity.Name = "lblCommunity"
        '
        'grpSNMPv3
        '
        Me.grpSNMPv3.Controls.Add(Me.txtContext)
        Me.grpSNMPv3.Controls.Add(Me.lblContextName)
        Me.grpSNMPv3.Controls.Add(Me.txtUsername)
        Me.grpSNMPv3.Controls.Add(Me.lblDiscovery)
        resources.ApplyResources(Me.grpSNMPv3, "grpSNMPv3")
        Me.grpSNMPv3.Name = "grpSNMPv3"
        Me.grpSNMPv3.TabStop = False
        '
        'txtContext
        '
        resources.ApplyResources(Me.txtContext, "txtContext")
        Me.txtContext.Name = "txtContext"
        Me.ToolTip1.SetToolTip(Me.txtContext, resources.GetString("txtContext.ToolTip"))
        '
        'lblContextName
        '
        resources.ApplyResources(Me.lblContextName, "lblContextName")
        Me.lblContextName.Name = "lblContextName"
        '
        'txtUsername
        '
        resources.ApplyResources(Me.txtUsername, "txtUsername")
        Me.txtUsername.Name = "txtUsername"
        Me.ToolTip1.SetToolTip(Me.txtUsername, resources.GetString("txtUsername.ToolTip"))
        '
        'lblDiscovery
        '
        resources.ApplyResources(Me.lblDiscovery, "lblDiscovery")
        Me.lblDiscovery.Name = "lblDiscovery"
        '
        'V6MulticastSettingDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.grpSNMPv3)
        Me.Controls.Add(Me.grpSNMPv1)
        Me.Controls.Add(Me.grpAddress)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.pnlFooter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "V6MulticastSettingDialog"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = False
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlFooter.PerformLayout()
        Me.grpAddress.ResumeLayout(False)
        Me.grpAddress.PerformLayout()
        Me.grpSNMPv1.ResumeLayout(False)
        Me.grpSNMPv1.PerformLayout()
        Me.grpSNMPv3.ResumeLayout(False)
        Me.grpSNMPv3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lnkHelp As System.Windows.Forms.LinkLabel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents grpAddress As System.Windows.Forms.GroupBox
    Friend WithEvents txtIP As System.Windows.Forms.TextBox
    Friend WithEvents lblIP As System.Windows.Forms.Label
    Friend WithEvents grpSNMPv1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCommunity As System.Windows.Forms.TextBox
    Friend WithEvents lblCommunity As System.Windows.Forms.Label
    Friend WithEvents grpSNMPv3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtContext As System.Windows.Forms.TextBox
    Friend WithEvents lblContextName As System.Windows.Forms.Label
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents lblDiscovery As System.Windows.Forms.Label
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents lblPortRange As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
End Namespace
