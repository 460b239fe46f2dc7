<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.VersionInfo = New System.Windows.Forms.Label()
        Me.WebsiteLink = New System.Windows.Forms.LinkLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BetaVersionLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'VersionInfo
        '
        resources.ApplyResources(Me.VersionInfo, "VersionInfo")
        Me.VersionInfo.Name = "VersionInfo"
        '
        'WebsiteLink
        '
        resources.ApplyResources(Me.WebsiteLink, "WebsiteLink")
        Me.WebsiteLink.LinkColor = System.Drawing.Color.Blue
        Me.WebsiteLink.Name = "WebsiteLink"
        Me.WebsiteLink.TabStop = True
        Me.ToolTip1.SetToolTip(Me.WebsiteLink, resources.GetString("WebsiteLink.ToolTip"))
        '
        'BetaVersionLabel
        '
        resources.ApplyResources(Me.BetaVersionLabel, "BetaVersionLabel")
        Me.BetaVersionLabel.Name = "BetaVersionLabel"
        '
        'Form2
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.RalroTix_Logo
        Me.Controls.Add(Me.BetaVersionLabel)
        Me.Controls.Add(Me.WebsiteLink)
        Me.Controls.Add(Me.VersionInfo)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VersionInfo As System.Windows.Forms.Label
    Friend WithEvents WebsiteLink As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BetaVersionLabel As System.Windows.Forms.Label
End Class
