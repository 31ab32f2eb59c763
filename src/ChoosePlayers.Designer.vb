<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChoosePlayers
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
        Me.lbl_red = New System.Windows.Forms.Label()
        Me.lbl_purple = New System.Windows.Forms.Label()
        Me.txt_red_name = New System.Windows.Forms.TextBox()
        Me.txt_purple_name = New System.Windows.Forms.TextBox()
        Me.cmb_red_type = New System.Windows.Forms.ComboBox()
        Me.cmb_purple_type = New System.Windows.Forms.ComboBox()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_red
        '
        Me.lbl_red.AutoSize = True
        Me.lbl_red.Location = New System.Drawing.Point(20, 23)
        Me.lbl_red.Name = "lbl_red"
        Me.lbl_red.Size = New System.Drawing.Size(30, 13)
        Me.lbl_red.TabIndex = 100
        Me.lbl_red.Text = "Red:"
        '
        'lbl_purple
        '
        Me.lbl_purple.AutoSize = True
        Me.lbl_purple.Location = New System.Drawing.Point(20, 57)
        Me.lbl_purple.Name = "lbl_purple"
        Me.lbl_purple.Size = New System.Drawing.Size(40, 13)
        Me.lbl_purple.TabIndex = 101
        Me.lbl_purple.Text = "Purple:"
        '
        'txt_red_name
        '
        Me.txt_red_name.Location = New System.Drawing.Point(70, 20)
        Me.txt_red_name.MaxLength = 50
        Me.txt_red_name.Name = "txt_red_name"
        Me.txt_red_name.Size = New System.Drawing.Size(180, 20)
        Me.txt_red_name.TabIndex = 0
        '
        'txt_purple_name
        '
        Me.txt_purple_name.Location = New System.Drawing.Point(70, 54)
        Me.txt_purple_name.MaxLength = 50
        Me.txt_purple_name.Name = "txt_purple_name"
        Me.txt_purple_name.Size = New System.Drawing.Size(180, 20)
        Me.txt_purple_name.TabIndex = 2
        '
        'cmb_red_type
        '
        Me.cmb_red_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_red_type.Location = New System.Drawing.Point(262, 20)
        Me.cmb_red_type.Name = "cmb_red_type"
        Me.cmb_red_type.Size = New System.Drawing.Size(150, 21)
        Me.cmb_red_type.TabIndex = 1
        '
        'cmb_purple_type
        '
        Me.cmb_purple_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_purple_type.Location = New System.Drawing.Point(262, 54)
        Me.cmb_purple_type.Name = "cmb_purple_type"
        Me.cmb_purple_type.Size = New System.Drawing.Size(150, 21)
        Me.cmb_purple_type.TabIndex = 3
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(441, 18)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(88, 27)
        Me.btn_ok.TabIndex = 4
        Me.btn_ok.Text = "OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'btn_cancel
        '
        Me.btn_cancel.Location = New System.Drawing.Point(441, 52)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(88, 27)
        Me.btn_cancel.TabIndex = 5
        Me.btn_cancel.Text = "Cancel"
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'ChoosePlayers
        '
        Me.AcceptButton = Me.btn_ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(558, 100)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_red)
        Me.Controls.Add(Me.lbl_purple)
        Me.Controls.Add(Me.txt_red_name)
        Me.Controls.Add(Me.txt_purple_name)
        Me.Controls.Add(Me.cmb_red_type)
        Me.Controls.Add(Me.cmb_purple_type)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.btn_cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "ChoosePlayers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Game: choose the players"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_red As Label
    Friend WithEvents lbl_purple As Label
    Friend WithEvents txt_red_name As TextBox
    Friend WithEvents txt_purple_name As TextBox
    Friend WithEvents cmb_red_type As ComboBox
    Friend WithEvents cmb_purple_type As ComboBox
    Friend WithEvents btn_ok As Button
    Friend WithEvents btn_cancel As Button
End Class
