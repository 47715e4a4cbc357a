<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExport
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
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("File Name")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Extension")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Size (Bytes)")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Last Modified")
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Similarity %")
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Group")
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Artist")
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Album")
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Title")
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Genre")
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Length")
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Bit Rate")
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Full Path")
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("File ID")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExport))
        Me.optHTML = New System.Windows.Forms.RadioButton
        Me.optCSV = New System.Windows.Forms.RadioButton
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.g2 = New System.Windows.Forms.GroupBox
        Me.lsvColumns = New System.Windows.Forms.ListView
        Me.cmdDown = New System.Windows.Forms.Button
        Me.cmdUp = New System.Windows.Forms.Button
        Me.g1 = New System.Windows.Forms.GroupBox
        Me.cmdExport = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.g2.SuspendLayout()
        Me.g1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'optHTML
        '
        Me.optHTML.AutoSize = True
        Me.optHTML.Location = New System.Drawing.Point(38, 70)
        Me.optHTML.Name = "optHTML"
        Me.optHTML.Size = New System.Drawing.Size(116, 17)
        Me.optHTML.TabIndex = 1
        Me.optHTML.TabStop = True
        Me.optHTML.Text = "Export to HTML file"
        Me.optHTML.UseVisualStyleBackColor = True
        '
        'optCSV
        '
        Me.optCSV.AutoSize = True
        Me.optCSV.Checked = True
        Me.optCSV.Location = New System.Drawing.Point(38, 41)
        Me.optCSV.Name = "optCSV"
        Me.optCSV.Size = New System.Drawing.Size(107, 17)
        Me.optCSV.TabIndex = 0
        Me.optCSV.TabStop = True
        Me.optCSV.Text = "Export to CSV file"
        Me.optCSV.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(399, 358)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(103, 27)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'g2
        '
        Me.g2.Controls.Add(Me.lsvColumns)
        Me.g2.Controls.Add(Me.cmdDown)
        Me.g2.Controls.Add(Me.cmdUp)
        Me.g2.Location = New System.Drawing.Point(531, 12)
        Me.g2.Name = "g2"
        Me.g2.Size = New System.Drawing.Size(320, 314)
        Me.g2.TabIndex = 8
        Me.g2.TabStop = False
        Me.g2.Text = "Select/Rearrange fields"
        '
        'lsvColumns
        '
        Me.lsvColumns.CheckBoxes = True
        ListViewItem1.StateImageIndex = 0
        ListViewItem1.Tag = "FileName"
        ListViewItem2.StateImageIndex = 0
        ListViewItem2.Tag = "Extension"
        ListViewItem3.StateImageIndex = 0
        ListViewItem3.Tag = "FileSize"
        ListViewItem4.StateImageIndex = 0
        ListViewItem4.Tag = "LastModified"
        ListViewItem5.StateImageIndex = 0
        ListViewItem5.Tag = "Similarity"
        ListViewItem6.StateImageIndex = 0
        ListViewItem6.Tag = "Group"
        ListViewItem7.StateImageIndex = 0
        ListViewItem7.Tag = "Artist"
        ListViewItem8.StateImageIndex = 0
        ListViewItem8.Tag = "Album"
        ListViewItem9.StateImageIndex = 0
        ListViewItem9.Tag = "Title"
        ListViewItem10.StateImageIndex = 0
        ListViewItem10.Tag = "Genre"
        ListViewItem11.StateImageIndex = 0
        ListViewItem11.Tag = "Length"
        ListViewItem12.StateImageIndex = 0
        ListViewItem12.Tag = "BitRate"
        ListViewItem13.StateImageIndex = 0
        ListViewItem13.Tag = "FullPath"
        ListViewItem14.StateImageIndex = 0
        ListViewItem14.Tag = "File_ID"
        Me.lsvColumns.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11, ListViewItem12, ListViewItem13, ListViewItem14})
        Me.lsvColumns.Location = New System.Drawing.Point(12, 27)
        Me.lsvColumns.MultiSelect = False
        Me.lsvColumns.Name = "lsvColumns"
        Me.lsvColumns.Size = New System.Drawing.Size(158, 272)
        Me.lsvColumns.TabIndex = 13
        Me.lsvColumns.UseCompatibleStateImageBehavior = False
        Me.lsvColumns.View = System.Windows.Forms.View.List
        '
        'cmdDown
        '
        Me.cmdDown.Enabled = False
        Me.cmdDown.Location = New System.Drawing.Point(176, 56)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(75, 23)
        Me.cmdDown.TabIndex = 2
        Me.cmdDown.Text = "Move Down"
        Me.cmdDown.UseVisualStyleBackColor = True
        '
        'cmdUp
        '
        Me.cmdUp.Enabled = False
        Me.cmdUp.Location = New System.Drawing.Point(176, 27)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(75, 23)
        Me.cmdUp.TabIndex = 1
        Me.cmdUp.Text = "Move Up"
        Me.cmdUp.UseVisualStyleBackColor = True
        '
        'g1
        '
        Me.g1.Controls.Add(Me.optCSV)
        Me.g1.Controls.Add(Me.optHTML)
        Me.g1.Location = New System.Drawing.Point(182, 12)
        Me.g1.Name = "g1"
        Me.g1.Size = New System.Drawing.Size(320, 314)
        Me.g1.TabIndex = 14
        Me.g1.TabStop = False
        Me.g1.Text = "Select output format"
        '
        'cmdExport
        '
        Me.cmdExport.Location = New System.Drawing.Point(290, 358)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(103, 27)
        Me.cmdExport.TabIndex = 9
        Me.cmdExport.Text = "&Next"
        Me.cmdExport.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(10, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(164, 314)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(0, 332)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(525, 10)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(182, 358)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(97, 27)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "&Back"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(519, 403)
        Me.ControlBox = False
        Me.Controls.Add(Me.g2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.g1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cmdExport)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmExport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export result"
        Me.TopMost = True
        Me.g2.ResumeLayout(False)
        Me.g1.ResumeLayout(False)
        Me.g1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents optHTML As System.Windows.Forms.RadioButton
    Friend WithEvents optCSV As System.Windows.Forms.RadioButton
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents g2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdUp As System.Windows.Forms.Button
    Friend WithEvents cmdDown As System.Windows.Forms.Button
    Friend WithEvents cmdExport As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lsvColumns As System.Windows.Forms.ListView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents g1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
