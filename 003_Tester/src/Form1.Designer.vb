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
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.CloseBtn = New System.Windows.Forms.Button
        Me.DeleteBtn = New System.Windows.Forms.Button
        Me.CreateBtn = New System.Windows.Forms.Button
        Me.ExecuteBtn = New System.Windows.Forms.Button
        Me.QueryText = New System.Windows.Forms.TextBox
        Me.ShowBtn = New System.Windows.Forms.Button
        Me.OpenBtn = New System.Windows.Forms.Button
        Me.LocalDBControl1 = New LocalDBNETControlPPC.LocalDBControlPPC
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12, 83)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(672, 316)
        Me.TextBox1.TabIndex = 1
        '
        'CloseBtn
        '
        Me.CloseBtn.Location = New System.Drawing.Point(91, 47)
        Me.CloseBtn.Name = "CloseBtn"
        Me.CloseBtn.Size = New System.Drawing.Size(73, 30)
        Me.CloseBtn.TabIndex = 3
        Me.CloseBtn.Text = "Close DB"
        Me.CloseBtn.UseVisualStyleBackColor = True
        '
        'DeleteBtn
        '
        Me.DeleteBtn.Location = New System.Drawing.Point(12, 48)
        Me.DeleteBtn.Name = "DeleteBtn"
        Me.DeleteBtn.Size = New System.Drawing.Size(73, 30)
        Me.DeleteBtn.TabIndex = 4
        Me.DeleteBtn.Text = "Delete DB"
        Me.DeleteBtn.UseVisualStyleBackColor = True
        '
        'CreateBtn
        '
        Me.CreateBtn.Location = New System.Drawing.Point(12, 12)
        Me.CreateBtn.Name = "CreateBtn"
        Me.CreateBtn.Size = New System.Drawing.Size(73, 30)
        Me.CreateBtn.TabIndex = 5
        Me.CreateBtn.Text = "Create DB"
        Me.CreateBtn.UseVisualStyleBackColor = True
        '
        'ExecuteBtn
        '
        Me.ExecuteBtn.Location = New System.Drawing.Point(201, 12)
        Me.ExecuteBtn.Name = "ExecuteBtn"
        Me.ExecuteBtn.Size = New System.Drawing.Size(88, 30)
        Me.ExecuteBtn.TabIndex = 6
        Me.ExecuteBtn.Text = "Execute"
        Me.ExecuteBtn.UseVisualStyleBackColor = True
        '
        'QueryText
        '
        Me.QueryText.Location = New System.Drawing.Point(296, 18)
        Me.QueryText.Name = "QueryText"
        Me.QueryText.Size = New System.Drawing.Size(388, 20)
        Me.QueryText.TabIndex = 7
        '
        'ShowBtn
        '
        Me.ShowBtn.Location = New System.Drawing.Point(201, 48)
        Me.ShowBtn.Name = "ShowBtn"
        Me.ShowBtn.Size = New System.Drawing.Size(88, 30)
        Me.ShowBtn.TabIndex = 8
        Me.ShowBtn.Text = "Show Results"
        Me.ShowBtn.UseVisualStyleBackColor = True
        '
        'OpenBtn
        '
        Me.OpenBtn.Location = New System.Drawing.Point(91, 12)
        Me.OpenBtn.Name = "OpenBtn"
        Me.OpenBtn.Size = New System.Drawing.Size(73, 30)
        Me.OpenBtn.TabIndex = 9
        Me.OpenBtn.Text = "Open DB"
        Me.OpenBtn.UseVisualStyleBackColor = True
        '
        'LocalDBControl1
        '
        Me.LocalDBControl1.BackColor = System.Drawing.SystemColors.Info
        Me.LocalDBControl1.Location = New System.Drawing.Point(170, 18)
        Me.LocalDBControl1.Name = "LocalDBControl1"
        Me.LocalDBControl1.Size = New System.Drawing.Size(25, 59)
        Me.LocalDBControl1.TabIndex = 10
        Me.LocalDBControl1.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(691, 411)
        Me.Controls.Add(Me.LocalDBControl1)
        Me.Controls.Add(Me.OpenBtn)
        Me.Controls.Add(Me.ShowBtn)
        Me.Controls.Add(Me.QueryText)
        Me.Controls.Add(Me.ExecuteBtn)
        Me.Controls.Add(Me.CreateBtn)
        Me.Controls.Add(Me.DeleteBtn)
        Me.Controls.Add(Me.CloseBtn)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DeleteBtn As System.Windows.Forms.Button
    Friend WithEvents CreateBtn As System.Windows.Forms.Button
    Friend WithEvents ExecuteBtn As System.Windows.Forms.Button
    Friend WithEvents QueryText As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents CloseBtn As System.Windows.Forms.Button
    Friend WithEvents ShowBtn As System.Windows.Forms.Button
    Friend WithEvents OpenBtn As System.Windows.Forms.Button
    Friend WithEvents LocalDBControl1 As LocalDBNETControlPPC.LocalDBControlPPC

End Class
