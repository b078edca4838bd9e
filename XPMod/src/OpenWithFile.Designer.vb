<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OpenWithFile
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.OpenWithFileContentList = New System.Windows.Forms.ListView
        Me.clmName = New System.Windows.Forms.ColumnHeader
        Me.clmSize = New System.Windows.Forms.ColumnHeader
        Me.cmdOpen = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.chbDoubleQuotes = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'OpenWithFileContentList
        '
        Me.OpenWithFileContentList.Activation = System.Windows.Forms.ItemActivation.TwoClick
        Me.OpenWithFileContentList.Columns.Add(Me.clmName)
        Me.OpenWithFileContentList.Columns.Add(Me.clmSize)
        Me.OpenWithFileContentList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.OpenWithFileContentList.Location = New System.Drawing.Point(0, 23)
        Me.OpenWithFileContentList.Name = "OpenWithFileContentList"
        Me.OpenWithFileContentList.Size = New System.Drawing.Size(200, 137)
        Me.OpenWithFileContentList.TabIndex = 5
        Me.OpenWithFileContentList.View = System.Windows.Forms.View.SmallIcon
        '
        'clmName
        '
        Me.clmName.Text = "Name"
        Me.clmName.Width = 155
        '
        'clmSize
        '
        Me.clmSize.Text = "Size"
        Me.clmSize.Width = 63
        '
        'cmdOpen
        '
        Me.cmdOpen.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmdOpen.Enabled = False
        Me.cmdOpen.Location = New System.Drawing.Point(91, 192)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(50, 20)
        Me.cmdOpen.TabIndex = 6
        Me.cmdOpen.Text = "Open"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmdCancel.Location = New System.Drawing.Point(147, 192)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(50, 20)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        '
        'chbDoubleQuotes
        '
        Me.chbDoubleQuotes.Location = New System.Drawing.Point(3, 166)
        Me.chbDoubleQuotes.Name = "chbDoubleQuotes"
        Me.chbDoubleQuotes.Size = New System.Drawing.Size(194, 20)
        Me.chbDoubleQuotes.TabIndex = 8
        Me.chbDoubleQuotes.Text = "Enclose path in double quotes"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.Text = "Open With:"
        '
        'OpenWithFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chbDoubleQuotes)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOpen)
        Me.Controls.Add(Me.OpenWithFileContentList)
        Me.Name = "OpenWithFile"
        Me.Size = New System.Drawing.Size(200, 220)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OpenWithFileContentList As System.Windows.Forms.ListView
    Friend WithEvents clmName As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdOpen As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents chbDoubleQuotes As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
