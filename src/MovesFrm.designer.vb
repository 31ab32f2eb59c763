<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MovesFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MovesFrm))
        Me.lv = New System.Windows.Forms.ListView()
        Me.Number = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Currently = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MoveTo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Profit = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_move = New System.Windows.Forms.Button()
        Me.btn_exit = New System.Windows.Forms.Button()
        Me.spinner = New System.Windows.Forms.PictureBox()
        CType(Me.spinner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lv
        '
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Number, Me.Currently, Me.MoveTo, Me.Profit})
        Me.lv.FullRowSelect = True
        Me.lv.Location = New System.Drawing.Point(12, 38)
        Me.lv.MultiSelect = False
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(390, 210)
        Me.lv.TabIndex = 0
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'Number
        '
        Me.Number.Text = "Nr"
        Me.Number.Width = 30
        '
        'Currently
        '
        Me.Currently.Text = "Currently@"
        Me.Currently.Width = 150
        '
        'MoveTo
        '
        Me.MoveTo.Text = "Move to"
        Me.MoveTo.Width = 150
        '
        'Profit
        '
        Me.Profit.Text = "Profit"
        Me.Profit.Width = 50
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(434, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 337
        Me.Label1.Text = "Available Score:"
        '
        'btn_move
        '
        Me.btn_move.Enabled = False
        Me.btn_move.Location = New System.Drawing.Point(428, 167)
        Me.btn_move.Name = "btn_move"
        Me.btn_move.Size = New System.Drawing.Size(161, 33)
        Me.btn_move.TabIndex = 338
        Me.btn_move.Text = "&Perform Selected Move"
        Me.btn_move.UseVisualStyleBackColor = True
        '
        'btn_exit
        '
        Me.btn_exit.Image = CType(resources.GetObject("btn_exit.Image"), System.Drawing.Image)
        Me.btn_exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_exit.Location = New System.Drawing.Point(501, 218)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Size = New System.Drawing.Size(88, 27)
        Me.btn_exit.TabIndex = 339
        Me.btn_exit.Tag = ""
        Me.btn_exit.Text = "Exit"
        Me.btn_exit.UseVisualStyleBackColor = True
        '
        'spinner
        '
        Me.spinner.BackColor = System.Drawing.Color.Transparent
        Me.spinner.Image = CType(resources.GetObject("spinner.Image"), System.Drawing.Image)
        Me.spinner.Location = New System.Drawing.Point(453, 54)
        Me.spinner.Name = "spinner"
        Me.spinner.Size = New System.Drawing.Size(100, 95)
        Me.spinner.TabIndex = 340
        Me.spinner.TabStop = False
        '
        'MovesFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(618, 260)
        Me.ControlBox = False
        Me.Controls.Add(Me.spinner)
        Me.Controls.Add(Me.btn_exit)
        Me.Controls.Add(Me.btn_move)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lv)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MovesFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Possible moves"
        CType(Me.spinner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lv As ListView
    Friend WithEvents Currently As ColumnHeader
    Friend WithEvents MoveTo As ColumnHeader
    Friend WithEvents Label1 As Label
    Friend WithEvents Profit As ColumnHeader
    Friend WithEvents btn_move As Button
    Friend WithEvents Number As ColumnHeader
    Friend WithEvents btn_exit As Button
    Friend WithEvents spinner As PictureBox
End Class
