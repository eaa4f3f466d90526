<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.CreateBtn = New System.Windows.Forms.Button
        Me.OpenBtn = New System.Windows.Forms.Button
        Me.DeleteBtn = New System.Windows.Forms.Button
        Me.CloseDB = New System.Windows.Forms.Button
        Me.QueryText = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.ExecBtn = New System.Windows.Forms.Button
        Me.ShowBtn = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.LocalDBControlPPC1 = New LocalDBNETControlPPC.LocalDBControlPPC
        Me.SuspendLayout()
        '
        'CreateBtn
        '
        Me.CreateBtn.Location = New System.Drawing.Point(3, 8)
        Me.CreateBtn.Name = "CreateBtn"
        Me.CreateBtn.Size = New System.Drawing.Size(102, 20)
        Me.CreateBtn.TabIndex = 1
        Me.CreateBtn.Text = "Create DB"
        '
        'OpenBtn
        '
        Me.OpenBtn.Location = New System.Drawing.Point(135, 8)
        Me.OpenBtn.Name = "OpenBtn"
        Me.OpenBtn.Size = New System.Drawing.Size(102, 20)
        Me.OpenBtn.TabIndex = 2
        Me.OpenBtn.Text = "Open DB"
        '
        'DeleteBtn
        '
        Me.DeleteBtn.Location = New System.Drawing.Point(3, 34)
        Me.DeleteBtn.Name = "DeleteBtn"
        Me.DeleteBtn.Size = New System.Drawing.Size(102, 20)
        Me.DeleteBtn.TabIndex = 3
        Me.DeleteBtn.Text = "Delete DB"
        '
        'CloseDB
        '
        Me.CloseDB.Location = New System.Drawing.Point(135, 34)
        Me.CloseDB.Name = "CloseDB"
        Me.CloseDB.Size = New System.Drawing.Size(102, 20)
        Me.CloseDB.TabIndex = 4
        Me.CloseDB.Text = "Close DB"
        '
        'QueryText
        '
        Me.QueryText.Location = New System.Drawing.Point(3, 66)
        Me.QueryText.Name = "QueryText"
        Me.QueryText.Size = New System.Drawing.Size(234, 21)
        Me.QueryText.TabIndex = 5
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(3, 119)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(234, 146)
        Me.TextBox1.TabIndex = 6
        '
        'ExecBtn
        '
        Me.ExecBtn.Location = New System.Drawing.Point(3, 93)
        Me.ExecBtn.Name = "ExecBtn"
        Me.ExecBtn.Size = New System.Drawing.Size(102, 20)
        Me.ExecBtn.TabIndex = 7
        Me.ExecBtn.Text = "Execute Query"
        '
        'ShowBtn
        '
        Me.ShowBtn.Location = New System.Drawing.Point(135, 93)
        Me.ShowBtn.Name = "ShowBtn"
        Me.ShowBtn.Size = New System.Drawing.Size(102, 20)
        Me.ShowBtn.TabIndex = 8
        Me.ShowBtn.Text = "Show Results"
        '
        'LocalDBControlPPC1
        '
        Me.LocalDBControlPPC1.BackColor = System.Drawing.SystemColors.Info
        Me.LocalDBControlPPC1.Location = New System.Drawing.Point(111, 0)
        Me.LocalDBControlPPC1.Name = "LocalDBControlPPC1"
        Me.LocalDBControlPPC1.Size = New System.Drawing.Size(18, 60)
        Me.LocalDBControlPPC1.TabIndex = 9
        Me.LocalDBControlPPC1.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.LocalDBControlPPC1)
        Me.Controls.Add(Me.ShowBtn)
        Me.Controls.Add(Me.ExecBtn)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.QueryText)
        Me.Controls.Add(Me.CloseDB)
        Me.Controls.Add(Me.DeleteBtn)
        Me.Controls.Add(Me.OpenBtn)
        Me.Controls.Add(Me.CreateBtn)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CreateBtn As System.Windows.Forms.Button
    Friend WithEvents OpenBtn As System.Windows.Forms.Button
    Friend WithEvents DeleteBtn As System.Windows.Forms.Button
    Friend WithEvents CloseDB As System.Windows.Forms.Button
    Friend WithEvents QueryText As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ExecBtn As System.Windows.Forms.Button
    Friend WithEvents ShowBtn As System.Windows.Forms.Button
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents LocalDBControlPPC1 As LocalDBNETControlPPC.LocalDBControlPPC

End Class
