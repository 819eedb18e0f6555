<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CapturedData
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
        Me.TopBorder = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelPic = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.PictureBoxHide = New System.Windows.Forms.PictureBox()
        Me.PictureBoxClose = New System.Windows.Forms.PictureBox()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.lvPacketInformation = New System.Windows.Forms.ListView()
        Me.Header1 = New System.Windows.Forms.ColumnHeader()
        Me.Header2 = New System.Windows.Forms.ColumnHeader()
        Me.RawText = New System.Windows.Forms.TextBox()
        Me.TopBorder.SuspendLayout()
        Me.PanelPic.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.PictureBoxHide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TopBorder
        '
        Me.TopBorder.BackColor = System.Drawing.Color.DimGray
        Me.TopBorder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TopBorder.Controls.Add(Me.Label1)
        Me.TopBorder.Controls.Add(Me.PanelPic)
        Me.TopBorder.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopBorder.Location = New System.Drawing.Point(0, 0)
        Me.TopBorder.Name = "TopBorder"
        Me.TopBorder.Size = New System.Drawing.Size(629, 25)
        Me.TopBorder.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Location = New System.Drawing.Point(9, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(210, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Information about captured Packets"
        '
        'PanelPic
        '
        Me.PanelPic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelPic.Controls.Add(Me.SplitContainer1)
        Me.PanelPic.Location = New System.Drawing.Point(581, 1)
        Me.PanelPic.Name = "PanelPic"
        Me.PanelPic.Size = New System.Drawing.Size(45, 18)
        Me.PanelPic.TabIndex = 2
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.RoyalBlue
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.PictureBoxHide)
        Me.SplitContainer1.Panel1MinSize = 15
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.PictureBoxClose)
        Me.SplitContainer1.Panel2MinSize = 15
        Me.SplitContainer1.Size = New System.Drawing.Size(45, 18)
        Me.SplitContainer1.SplitterDistance = 21
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 1
        '
        'PictureBoxHide
        '
        Me.PictureBoxHide.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxHide.Enabled = False
        Me.PictureBoxHide.Image = Global.CMAoD_2009.My.Resources.Resources.mini_sw1
        Me.PictureBoxHide.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxHide.Name = "PictureBoxHide"
        Me.PictureBoxHide.Size = New System.Drawing.Size(21, 18)
        Me.PictureBoxHide.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxHide.TabIndex = 0
        Me.PictureBoxHide.TabStop = False
        '
        'PictureBoxClose
        '
        Me.PictureBoxClose.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxClose.Image = Global.CMAoD_2009.My.Resources.Resources.Close
        Me.PictureBoxClose.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxClose.Name = "PictureBoxClose"
        Me.PictureBoxClose.Size = New System.Drawing.Size(22, 18)
        Me.PictureBoxClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxClose.TabIndex = 0
        Me.PictureBoxClose.TabStop = False
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.lvPacketInformation)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.RawText)
        Me.SplitContainer2.Size = New System.Drawing.Size(629, 510)
        Me.SplitContainer2.SplitterDistance = 305
        Me.SplitContainer2.TabIndex = 1
        '
        'lvPacketInformation
        '
        Me.lvPacketInformation.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Header1, Me.Header2})
        Me.lvPacketInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvPacketInformation.FullRowSelect = True
        Me.lvPacketInformation.GridLines = True
        Me.lvPacketInformation.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvPacketInformation.Location = New System.Drawing.Point(0, 0)
        Me.lvPacketInformation.Name = "lvPacketInformation"
        Me.lvPacketInformation.Size = New System.Drawing.Size(629, 305)
        Me.lvPacketInformation.TabIndex = 1
        Me.lvPacketInformation.UseCompatibleStateImageBehavior = False
        Me.lvPacketInformation.View = System.Windows.Forms.View.Details
        '
        'Header1
        '
        Me.Header1.Text = "Type"
        Me.Header1.Width = 237
        '
        'Header2
        '
        Me.Header2.Text = "Value"
        Me.Header2.Width = 210
        '
        'RawText
        '
        Me.RawText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RawText.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RawText.Location = New System.Drawing.Point(0, 0)
        Me.RawText.Multiline = True
        Me.RawText.Name = "RawText"
        Me.RawText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RawText.Size = New System.Drawing.Size(629, 201)
        Me.RawText.TabIndex = 8
        '
        'CapturedData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(629, 535)
        Me.Controls.Add(Me.SplitContainer2)
        Me.Controls.Add(Me.TopBorder)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "CapturedData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Captured Packets Content"
        Me.TopBorder.ResumeLayout(False)
        Me.TopBorder.PerformLayout()
        Me.PanelPic.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.PictureBoxHide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TopBorder As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents PanelPic As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxHide As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxClose As System.Windows.Forms.PictureBox
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents lvPacketInformation As System.Windows.Forms.ListView
    Friend WithEvents Header1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Header2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents RawText As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
