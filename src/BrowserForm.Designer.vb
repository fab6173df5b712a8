<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BrowserForm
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
        Me.posterbox = New System.Windows.Forms.PictureBox
        Me.webpagebox = New System.Windows.Forms.PictureBox
        Me.filelistbox = New System.Windows.Forms.ListBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.status1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.postercombo = New System.Windows.Forms.ComboBox
        Me.webpagecombo = New System.Windows.Forms.ComboBox
        CType(Me.posterbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.webpagebox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'posterbox
        '
        Me.posterbox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.posterbox.ImageLocation = ""
        Me.posterbox.Location = New System.Drawing.Point(12, 324)
        Me.posterbox.Name = "posterbox"
        Me.posterbox.Size = New System.Drawing.Size(190, 264)
        Me.posterbox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.posterbox.TabIndex = 1
        Me.posterbox.TabStop = False
        '
        'webpagebox
        '
        Me.webpagebox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.webpagebox.ImageLocation = ""
        Me.webpagebox.Location = New System.Drawing.Point(208, 10)
        Me.webpagebox.Name = "webpagebox"
        Me.webpagebox.Size = New System.Drawing.Size(668, 642)
        Me.webpagebox.TabIndex = 2
        Me.webpagebox.TabStop = False
        '
        'filelistbox
        '
        Me.filelistbox.AllowDrop = True
        Me.filelistbox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.filelistbox.FormattingEnabled = True
        Me.filelistbox.ItemHeight = 16
        Me.filelistbox.Location = New System.Drawing.Point(12, 10)
        Me.filelistbox.Name = "filelistbox"
        Me.filelistbox.Size = New System.Drawing.Size(190, 308)
        Me.filelistbox.Sorted = True
        Me.filelistbox.TabIndex = 3
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.status1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 658)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(888, 23)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "test"
        '
        'status1
        '
        Me.status1.Name = "status1"
        Me.status1.Size = New System.Drawing.Size(146, 18)
        Me.status1.Text = "ToolStripStatusLabel1"
        '
        'postercombo
        '
        Me.postercombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.postercombo.FormattingEnabled = True
        Me.postercombo.Items.AddRange(New Object() {"-poster.jpg"})
        Me.postercombo.Location = New System.Drawing.Point(12, 594)
        Me.postercombo.Name = "postercombo"
        Me.postercombo.Size = New System.Drawing.Size(190, 24)
        Me.postercombo.TabIndex = 5
        '
        'webpagecombo
        '
        Me.webpagecombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.webpagecombo.FormattingEnabled = True
        Me.webpagecombo.Items.AddRange(New Object() {"-web_image.png"})
        Me.webpagecombo.Location = New System.Drawing.Point(12, 628)
        Me.webpagecombo.Name = "webpagecombo"
        Me.webpagecombo.Size = New System.Drawing.Size(190, 24)
        Me.webpagecombo.TabIndex = 6
        '
        'BrowserForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(888, 681)
        Me.Controls.Add(Me.webpagecombo)
        Me.Controls.Add(Me.postercombo)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.filelistbox)
        Me.Controls.Add(Me.webpagebox)
        Me.Controls.Add(Me.posterbox)
        Me.Name = "BrowserForm"
        Me.Text = "Browser"
        CType(Me.posterbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.webpagebox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents posterbox As System.Windows.Forms.PictureBox
    Friend WithEvents webpagebox As System.Windows.Forms.PictureBox
    Friend WithEvents filelistbox As System.Windows.Forms.ListBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents postercombo As System.Windows.Forms.ComboBox
    Friend WithEvents webpagecombo As System.Windows.Forms.ComboBox
    Friend WithEvents status1 As System.Windows.Forms.ToolStripStatusLabel

End Class
