<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebSite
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
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWebSite))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.WebAdd = New System.Windows.Forms.WebBrowser
        Me.SuspendLayout()
        '
        'WebAdd
        '
        Me.WebAdd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebAdd.Location = New System.Drawing.Point(0, 0)
        Me.WebAdd.Name = "WebAdd"
        Me.WebAdd.Size = New System.Drawing.Size(240, 268)
        Me.WebAdd.Tag = "Our Official Website"
        Me.WebAdd.Url = New System.Uri("http://www.contentlister.example")
        '
        'frmWebSite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.WebAdd)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmWebSite"
        Me.Text = "Our Official Website"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents WebAdd As System.Windows.Forms.WebBrowser
End Class
