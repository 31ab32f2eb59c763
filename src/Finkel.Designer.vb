<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Finkel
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
        Me.lbl_name = New System.Windows.Forms.Label()
        Me.lbl_text = New System.Windows.Forms.Label()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_name
        '
        Me.lbl_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name.Location = New System.Drawing.Point(15, 15)
        Me.lbl_name.Name = "lbl_name"
        Me.lbl_name.Size = New System.Drawing.Size(410, 24)
        Me.lbl_name.TabIndex = 100
        Me.lbl_name.Text = "Irving Finkel"
        '
        'lbl_text
        '
        Me.lbl_text.Location = New System.Drawing.Point(15, 47)
        Me.lbl_text.Name = "lbl_text"
        Me.lbl_text.Size = New System.Drawing.Size(410, 100)
        Me.lbl_text.TabIndex = 101
        Me.lbl_text.Text = "Irving Finkel is a British Assyriologist, for many years a curator in the Department of the Middle East at the British Museum in London, in charge of its cuneiform tablets." & ControlChars.CrLf & ControlChars.CrLf & "The Royal Game of Ur is known from the boards that Leonard Woolley found in the Royal Cemetery at Ur, some 4,500 years old. Finkel worked out how it was played from a Babylonian cuneiform tablet written in 177 BC by the scribe Itti-Marduk-balatu, which sets out its rules."
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(337, 155)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(88, 27)
        Me.btn_ok.TabIndex = 0
        Me.btn_ok.Text = "OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'Finkel
        '
        Me.AcceptButton = Me.btn_ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 197)
        Me.Controls.Add(Me.lbl_name)
        Me.Controls.Add(Me.lbl_text)
        Me.Controls.Add(Me.btn_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Finkel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About Professor Irving Finkel"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_name As Label
    Friend WithEvents lbl_text As Label
    Friend WithEvents btn_ok As Button
End Class
