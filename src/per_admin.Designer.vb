<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class per_admin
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmb_users = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chk_move = New System.Windows.Forms.CheckBox
        Me.chk_close = New System.Windows.Forms.CheckBox
        Me.chk_edit = New System.Windows.Forms.CheckBox
        Me.chk_del = New System.Windows.Forms.CheckBox
        Me.chk_add = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.chk_useapp = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Red
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(308, 39)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "ادارة الصلاحيات"
        '
        'cmb_users
        '
        Me.cmb_users.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_users.FormattingEnabled = True
        Me.cmb_users.Location = New System.Drawing.Point(4, 59)
        Me.cmb_users.Name = "cmb_users"
        Me.cmb_users.Size = New System.Drawing.Size(292, 21)
        Me.cmb_users.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "قائمة الاعضاء"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chk_useapp)
        Me.GroupBox1.Controls.Add(Me.chk_move)
        Me.GroupBox1.Controls.Add(Me.chk_close)
        Me.GroupBox1.Controls.Add(Me.chk_edit)
        Me.GroupBox1.Controls.Add(Me.chk_del)
        Me.GroupBox1.Controls.Add(Me.chk_add)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 115)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(292, 174)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "الاعدادات"
        '
        'chk_move
        '
        Me.chk_move.AutoSize = True
        Me.chk_move.Location = New System.Drawing.Point(240, 109)
        Me.chk_move.Name = "chk_move"
        Me.chk_move.Size = New System.Drawing.Size(43, 17)
        Me.chk_move.TabIndex = 4
        Me.chk_move.Text = "نقل"
        Me.chk_move.UseVisualStyleBackColor = True
        '
        'chk_close
        '
        Me.chk_close.AutoSize = True
        Me.chk_close.Location = New System.Drawing.Point(229, 86)
        Me.chk_close.Name = "chk_close"
        Me.chk_close.Size = New System.Drawing.Size(54, 17)
        Me.chk_close.TabIndex = 3
        Me.chk_close.Text = "اغلاق"
        Me.chk_close.UseVisualStyleBackColor = True
        '
        'chk_edit
        '
        Me.chk_edit.AutoSize = True
        Me.chk_edit.Location = New System.Drawing.Point(231, 65)
        Me.chk_edit.Name = "chk_edit"
        Me.chk_edit.Size = New System.Drawing.Size(52, 17)
        Me.chk_edit.TabIndex = 2
        Me.chk_edit.Text = "تعديل"
        Me.chk_edit.UseVisualStyleBackColor = True
        '
        'chk_del
        '
        Me.chk_del.AutoSize = True
        Me.chk_del.Location = New System.Drawing.Point(234, 42)
        Me.chk_del.Name = "chk_del"
        Me.chk_del.Size = New System.Drawing.Size(49, 17)
        Me.chk_del.TabIndex = 1
        Me.chk_del.Text = "حذف"
        Me.chk_del.UseVisualStyleBackColor = True
        '
        'chk_add
        '
        Me.chk_add.AutoSize = True
        Me.chk_add.Location = New System.Drawing.Point(231, 19)
        Me.chk_add.Name = "chk_add"
        Me.chk_add.Size = New System.Drawing.Size(52, 17)
        Me.chk_add.TabIndex = 0
        Me.chk_add.Text = "اضافة"
        Me.chk_add.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(4, 308)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(138, 31)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "حفظ"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'chk_useapp
        '
        Me.chk_useapp.AutoSize = True
        Me.chk_useapp.Location = New System.Drawing.Point(186, 132)
        Me.chk_useapp.Name = "chk_useapp"
        Me.chk_useapp.Size = New System.Drawing.Size(97, 17)
        Me.chk_useapp.TabIndex = 5
        Me.chk_useapp.Text = "تشغيل البرنامج"
        Me.chk_useapp.UseVisualStyleBackColor = True
        '
        'per_admin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(308, 367)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmb_users)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "per_admin"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "per_admin"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb_users As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk_edit As System.Windows.Forms.CheckBox
    Friend WithEvents chk_del As System.Windows.Forms.CheckBox
    Friend WithEvents chk_add As System.Windows.Forms.CheckBox
    Friend WithEvents chk_move As System.Windows.Forms.CheckBox
    Friend WithEvents chk_close As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents chk_useapp As System.Windows.Forms.CheckBox
End Class
