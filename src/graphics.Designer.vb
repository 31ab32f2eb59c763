<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class graphics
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(graphics))
        Me.spinner_disabled = New System.Windows.Forms.PictureBox()
        Me.grey_50 = New System.Windows.Forms.PictureBox()
        Me.purple_50 = New System.Windows.Forms.PictureBox()
        Me.red_50 = New System.Windows.Forms.PictureBox()
        Me.spinner_gotfocus = New System.Windows.Forms.PictureBox()
        Me.spinner_enabled = New System.Windows.Forms.PictureBox()
        Me.spinner1 = New System.Windows.Forms.PictureBox()
        Me.spinner4 = New System.Windows.Forms.PictureBox()
        Me.spinner5 = New System.Windows.Forms.PictureBox()
        Me.spinner3 = New System.Windows.Forms.PictureBox()
        Me.spinner2 = New System.Windows.Forms.PictureBox()
        Me.spinner_gif = New System.Windows.Forms.PictureBox()
        Me.pb_new = New System.Windows.Forms.PictureBox()
        Me.pb_new_gotfocus = New System.Windows.Forms.PictureBox()
        Me.pb_stop_enabled = New System.Windows.Forms.PictureBox()
        Me.pb_stop_disabled = New System.Windows.Forms.PictureBox()
        Me.pb_stop_gotfocus = New System.Windows.Forms.PictureBox()
        Me.red_40 = New System.Windows.Forms.PictureBox()
        Me.purple_40 = New System.Windows.Forms.PictureBox()
        Me.pb_off = New System.Windows.Forms.PictureBox()
        Me.moves_disabled = New System.Windows.Forms.PictureBox()
        Me.moves_gotfocus = New System.Windows.Forms.PictureBox()
        Me.moves_enabled = New System.Windows.Forms.PictureBox()
        CType(Me.spinner_disabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grey_50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.purple_50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.red_50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinner_gotfocus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinner_enabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinner4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinner5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinner3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinner2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinner_gif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_new, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_new_gotfocus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_stop_enabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_stop_disabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_stop_gotfocus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.red_40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.purple_40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_off, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.moves_disabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.moves_gotfocus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.moves_enabled, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'spinner_disabled
        '
        Me.spinner_disabled.Image = CType(resources.GetObject("spinner_disabled.Image"), System.Drawing.Image)
        Me.spinner_disabled.Location = New System.Drawing.Point(47, 136)
        Me.spinner_disabled.Name = "spinner_disabled"
        Me.spinner_disabled.Size = New System.Drawing.Size(158, 26)
        Me.spinner_disabled.TabIndex = 167
        Me.spinner_disabled.TabStop = False
        '
        'grey_50
        '
        Me.grey_50.BackColor = System.Drawing.Color.Transparent
        Me.grey_50.Image = CType(resources.GetObject("grey_50.Image"), System.Drawing.Image)
        Me.grey_50.Location = New System.Drawing.Point(47, 41)
        Me.grey_50.Name = "grey_50"
        Me.grey_50.Size = New System.Drawing.Size(50, 50)
        Me.grey_50.TabIndex = 166
        Me.grey_50.TabStop = False
        Me.grey_50.Tag = ".."
        '
        'purple_50
        '
        Me.purple_50.BackColor = System.Drawing.Color.Transparent
        Me.purple_50.Image = CType(resources.GetObject("purple_50.Image"), System.Drawing.Image)
        Me.purple_50.Location = New System.Drawing.Point(179, 41)
        Me.purple_50.Name = "purple_50"
        Me.purple_50.Size = New System.Drawing.Size(50, 50)
        Me.purple_50.TabIndex = 168
        Me.purple_50.TabStop = False
        Me.purple_50.Tag = ".."
        '
        'red_50
        '
        Me.red_50.BackColor = System.Drawing.Color.Transparent
        Me.red_50.Image = CType(resources.GetObject("red_50.Image"), System.Drawing.Image)
        Me.red_50.Location = New System.Drawing.Point(117, 41)
        Me.red_50.Name = "red_50"
        Me.red_50.Size = New System.Drawing.Size(50, 50)
        Me.red_50.TabIndex = 169
        Me.red_50.TabStop = False
        Me.red_50.Tag = ".."
        '
        'spinner_gotfocus
        '
        Me.spinner_gotfocus.Image = CType(resources.GetObject("spinner_gotfocus.Image"), System.Drawing.Image)
        Me.spinner_gotfocus.Location = New System.Drawing.Point(47, 220)
        Me.spinner_gotfocus.Name = "spinner_gotfocus"
        Me.spinner_gotfocus.Size = New System.Drawing.Size(158, 26)
        Me.spinner_gotfocus.TabIndex = 170
        Me.spinner_gotfocus.TabStop = False
        '
        'spinner_enabled
        '
        Me.spinner_enabled.Image = CType(resources.GetObject("spinner_enabled.Image"), System.Drawing.Image)
        Me.spinner_enabled.Location = New System.Drawing.Point(47, 177)
        Me.spinner_enabled.Name = "spinner_enabled"
        Me.spinner_enabled.Size = New System.Drawing.Size(158, 26)
        Me.spinner_enabled.TabIndex = 171
        Me.spinner_enabled.TabStop = False
        '
        'spinner1
        '
        Me.spinner1.Image = CType(resources.GetObject("spinner1.Image"), System.Drawing.Image)
        Me.spinner1.Location = New System.Drawing.Point(251, 27)
        Me.spinner1.Name = "spinner1"
        Me.spinner1.Size = New System.Drawing.Size(100, 95)
        Me.spinner1.TabIndex = 172
        Me.spinner1.TabStop = False
        '
        'spinner4
        '
        Me.spinner4.Image = CType(resources.GetObject("spinner4.Image"), System.Drawing.Image)
        Me.spinner4.Location = New System.Drawing.Point(251, 136)
        Me.spinner4.Name = "spinner4"
        Me.spinner4.Size = New System.Drawing.Size(100, 95)
        Me.spinner4.TabIndex = 173
        Me.spinner4.TabStop = False
        '
        'spinner5
        '
        Me.spinner5.Image = CType(resources.GetObject("spinner5.Image"), System.Drawing.Image)
        Me.spinner5.Location = New System.Drawing.Point(370, 136)
        Me.spinner5.Name = "spinner5"
        Me.spinner5.Size = New System.Drawing.Size(100, 95)
        Me.spinner5.TabIndex = 174
        Me.spinner5.TabStop = False
        '
        'spinner3
        '
        Me.spinner3.Image = CType(resources.GetObject("spinner3.Image"), System.Drawing.Image)
        Me.spinner3.Location = New System.Drawing.Point(486, 27)
        Me.spinner3.Name = "spinner3"
        Me.spinner3.Size = New System.Drawing.Size(100, 95)
        Me.spinner3.TabIndex = 175
        Me.spinner3.TabStop = False
        '
        'spinner2
        '
        Me.spinner2.Image = CType(resources.GetObject("spinner2.Image"), System.Drawing.Image)
        Me.spinner2.Location = New System.Drawing.Point(370, 27)
        Me.spinner2.Name = "spinner2"
        Me.spinner2.Size = New System.Drawing.Size(100, 95)
        Me.spinner2.TabIndex = 176
        Me.spinner2.TabStop = False
        '
        'spinner_gif
        '
        Me.spinner_gif.Image = CType(resources.GetObject("spinner_gif.Image"), System.Drawing.Image)
        Me.spinner_gif.Location = New System.Drawing.Point(486, 136)
        Me.spinner_gif.Name = "spinner_gif"
        Me.spinner_gif.Size = New System.Drawing.Size(100, 95)
        Me.spinner_gif.TabIndex = 177
        Me.spinner_gif.TabStop = False
        '
        'pb_new
        '
        Me.pb_new.BackColor = System.Drawing.Color.Transparent
        Me.pb_new.Image = CType(resources.GetObject("pb_new.Image"), System.Drawing.Image)
        Me.pb_new.Location = New System.Drawing.Point(251, 256)
        Me.pb_new.Name = "pb_new"
        Me.pb_new.Size = New System.Drawing.Size(32, 33)
        Me.pb_new.TabIndex = 178
        Me.pb_new.TabStop = False
        Me.pb_new.Tag = ".."
        '
        'pb_new_gotfocus
        '
        Me.pb_new_gotfocus.BackColor = System.Drawing.Color.Transparent
        Me.pb_new_gotfocus.Image = CType(resources.GetObject("pb_new_gotfocus.Image"), System.Drawing.Image)
        Me.pb_new_gotfocus.Location = New System.Drawing.Point(303, 256)
        Me.pb_new_gotfocus.Name = "pb_new_gotfocus"
        Me.pb_new_gotfocus.Size = New System.Drawing.Size(32, 33)
        Me.pb_new_gotfocus.TabIndex = 179
        Me.pb_new_gotfocus.TabStop = False
        Me.pb_new_gotfocus.Tag = ".."
        '
        'pb_stop_enabled
        '
        Me.pb_stop_enabled.BackColor = System.Drawing.Color.Transparent
        Me.pb_stop_enabled.Image = CType(resources.GetObject("pb_stop_enabled.Image"), System.Drawing.Image)
        Me.pb_stop_enabled.Location = New System.Drawing.Point(344, 256)
        Me.pb_stop_enabled.Name = "pb_stop_enabled"
        Me.pb_stop_enabled.Size = New System.Drawing.Size(32, 33)
        Me.pb_stop_enabled.TabIndex = 180
        Me.pb_stop_enabled.TabStop = False
        Me.pb_stop_enabled.Tag = ".."
        '
        'pb_stop_disabled
        '
        Me.pb_stop_disabled.BackColor = System.Drawing.Color.Transparent
        Me.pb_stop_disabled.Image = CType(resources.GetObject("pb_stop_disabled.Image"), System.Drawing.Image)
        Me.pb_stop_disabled.Location = New System.Drawing.Point(382, 256)
        Me.pb_stop_disabled.Name = "pb_stop_disabled"
        Me.pb_stop_disabled.Size = New System.Drawing.Size(32, 33)
        Me.pb_stop_disabled.TabIndex = 181
        Me.pb_stop_disabled.TabStop = False
        Me.pb_stop_disabled.Tag = ".."
        '
        'pb_stop_gotfocus
        '
        Me.pb_stop_gotfocus.BackColor = System.Drawing.Color.Transparent
        Me.pb_stop_gotfocus.Image = CType(resources.GetObject("pb_stop_gotfocus.Image"), System.Drawing.Image)
        Me.pb_stop_gotfocus.Location = New System.Drawing.Point(420, 256)
        Me.pb_stop_gotfocus.Name = "pb_stop_gotfocus"
        Me.pb_stop_gotfocus.Size = New System.Drawing.Size(32, 33)
        Me.pb_stop_gotfocus.TabIndex = 182
        Me.pb_stop_gotfocus.TabStop = False
        Me.pb_stop_gotfocus.Tag = ".."
        '
        'red_40
        '
        Me.red_40.BackColor = System.Drawing.Color.Transparent
        Me.red_40.Image = CType(resources.GetObject("red_40.Image"), System.Drawing.Image)
        Me.red_40.Location = New System.Drawing.Point(55, 267)
        Me.red_40.Name = "red_40"
        Me.red_40.Size = New System.Drawing.Size(40, 40)
        Me.red_40.TabIndex = 184
        Me.red_40.TabStop = False
        Me.red_40.Tag = ".."
        '
        'purple_40
        '
        Me.purple_40.BackColor = System.Drawing.Color.Transparent
        Me.purple_40.Image = CType(resources.GetObject("purple_40.Image"), System.Drawing.Image)
        Me.purple_40.Location = New System.Drawing.Point(117, 267)
        Me.purple_40.Name = "purple_40"
        Me.purple_40.Size = New System.Drawing.Size(40, 40)
        Me.purple_40.TabIndex = 183
        Me.purple_40.TabStop = False
        Me.purple_40.Tag = ".."
        '
        'pb_off
        '
        Me.pb_off.BackColor = System.Drawing.Color.Transparent
        Me.pb_off.Image = CType(resources.GetObject("pb_off.Image"), System.Drawing.Image)
        Me.pb_off.Location = New System.Drawing.Point(179, 267)
        Me.pb_off.Name = "pb_off"
        Me.pb_off.Size = New System.Drawing.Size(40, 40)
        Me.pb_off.TabIndex = 185
        Me.pb_off.TabStop = False
        Me.pb_off.Tag = ".."
        '
        'moves_disabled
        '
        Me.moves_disabled.BackColor = System.Drawing.Color.Transparent
        Me.moves_disabled.Image = CType(resources.GetObject("moves_disabled.Image"), System.Drawing.Image)
        Me.moves_disabled.Location = New System.Drawing.Point(55, 325)
        Me.moves_disabled.Name = "moves_disabled"
        Me.moves_disabled.Size = New System.Drawing.Size(200, 26)
        Me.moves_disabled.TabIndex = 562
        Me.moves_disabled.TabStop = False
        '
        'moves_gotfocus
        '
        Me.moves_gotfocus.BackColor = System.Drawing.Color.Transparent
        Me.moves_gotfocus.Image = CType(resources.GetObject("moves_gotfocus.Image"), System.Drawing.Image)
        Me.moves_gotfocus.Location = New System.Drawing.Point(55, 389)
        Me.moves_gotfocus.Name = "moves_gotfocus"
        Me.moves_gotfocus.Size = New System.Drawing.Size(200, 26)
        Me.moves_gotfocus.TabIndex = 563
        Me.moves_gotfocus.TabStop = False
        '
        'moves_enabled
        '
        Me.moves_enabled.BackColor = System.Drawing.Color.Transparent
        Me.moves_enabled.Image = CType(resources.GetObject("moves_enabled.Image"), System.Drawing.Image)
        Me.moves_enabled.Location = New System.Drawing.Point(55, 357)
        Me.moves_enabled.Name = "moves_enabled"
        Me.moves_enabled.Size = New System.Drawing.Size(200, 26)
        Me.moves_enabled.TabIndex = 564
        Me.moves_enabled.TabStop = False
        '
        'graphics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(668, 446)
        Me.Controls.Add(Me.moves_enabled)
        Me.Controls.Add(Me.moves_gotfocus)
        Me.Controls.Add(Me.moves_disabled)
        Me.Controls.Add(Me.pb_off)
        Me.Controls.Add(Me.red_40)
        Me.Controls.Add(Me.purple_40)
        Me.Controls.Add(Me.pb_stop_gotfocus)
        Me.Controls.Add(Me.pb_stop_disabled)
        Me.Controls.Add(Me.pb_stop_enabled)
        Me.Controls.Add(Me.pb_new_gotfocus)
        Me.Controls.Add(Me.pb_new)
        Me.Controls.Add(Me.spinner_gif)
        Me.Controls.Add(Me.spinner2)
        Me.Controls.Add(Me.spinner3)
        Me.Controls.Add(Me.spinner5)
        Me.Controls.Add(Me.spinner4)
        Me.Controls.Add(Me.spinner1)
        Me.Controls.Add(Me.spinner_enabled)
        Me.Controls.Add(Me.spinner_gotfocus)
        Me.Controls.Add(Me.red_50)
        Me.Controls.Add(Me.purple_50)
        Me.Controls.Add(Me.spinner_disabled)
        Me.Controls.Add(Me.grey_50)
        Me.Name = "graphics"
        Me.Text = "graphics"
        CType(Me.spinner_disabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grey_50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.purple_50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.red_50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinner_gotfocus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinner_enabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinner1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinner4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinner5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinner3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinner2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinner_gif, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_new, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_new_gotfocus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_stop_enabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_stop_disabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_stop_gotfocus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.red_40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.purple_40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_off, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.moves_disabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.moves_gotfocus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.moves_enabled, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents spinner_disabled As PictureBox
    Friend WithEvents grey_50 As PictureBox
    Friend WithEvents purple_50 As PictureBox
    Friend WithEvents red_50 As PictureBox
    Friend WithEvents spinner_gotfocus As PictureBox
    Friend WithEvents spinner_enabled As PictureBox
    Friend WithEvents spinner1 As PictureBox
    Friend WithEvents spinner4 As PictureBox
    Friend WithEvents spinner5 As PictureBox
    Friend WithEvents spinner3 As PictureBox
    Friend WithEvents spinner2 As PictureBox
    Friend WithEvents spinner_gif As PictureBox
    Friend WithEvents pb_new As PictureBox
    Friend WithEvents pb_new_gotfocus As PictureBox
    Friend WithEvents pb_stop_enabled As PictureBox
    Friend WithEvents pb_stop_disabled As PictureBox
    Friend WithEvents pb_stop_gotfocus As PictureBox
    Friend WithEvents red_40 As PictureBox
    Friend WithEvents purple_40 As PictureBox
    Friend WithEvents pb_off As PictureBox
    Friend WithEvents moves_disabled As PictureBox
    Friend WithEvents moves_gotfocus As PictureBox
    Friend WithEvents moves_enabled As PictureBox
End Class
