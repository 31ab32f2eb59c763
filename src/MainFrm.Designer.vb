<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainFrm
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewGameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitGameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GameRulesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutAgonTheQueensGuardsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutProfessorIrvingFinkelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfessorFinkelsAgonGameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_status As System.Windows.Forms.StatusStrip
    Friend WithEvents status As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents p18 As System.Windows.Forms.PictureBox
    Friend WithEvents purple_home6 As System.Windows.Forms.PictureBox
    Friend WithEvents p19 As System.Windows.Forms.PictureBox
    Friend WithEvents p20 As System.Windows.Forms.PictureBox
    Friend WithEvents p21 As System.Windows.Forms.PictureBox
    Friend WithEvents p22 As System.Windows.Forms.PictureBox
    Friend WithEvents purple_home7 As System.Windows.Forms.PictureBox
    Friend WithEvents r22 As System.Windows.Forms.PictureBox
    Friend WithEvents r21 As System.Windows.Forms.PictureBox
    Friend WithEvents r20 As System.Windows.Forms.PictureBox
    Friend WithEvents r19 As System.Windows.Forms.PictureBox
    Friend WithEvents r18 As System.Windows.Forms.PictureBox
    Friend WithEvents c13 As System.Windows.Forms.PictureBox
    Friend WithEvents c14 As System.Windows.Forms.PictureBox
    Friend WithEvents c15 As System.Windows.Forms.PictureBox
    Friend WithEvents c16 As System.Windows.Forms.PictureBox
    Friend WithEvents c17 As System.Windows.Forms.PictureBox
    Friend WithEvents purple_home2 As System.Windows.Forms.PictureBox
    Friend WithEvents purple_home3 As System.Windows.Forms.PictureBox
    Friend WithEvents purple_home4 As System.Windows.Forms.PictureBox
    Friend WithEvents purple_home5 As System.Windows.Forms.PictureBox
    Friend WithEvents r5 As System.Windows.Forms.PictureBox
    Friend WithEvents r4 As System.Windows.Forms.PictureBox
    Friend WithEvents r3 As System.Windows.Forms.PictureBox
    Friend WithEvents r2 As System.Windows.Forms.PictureBox
    Friend WithEvents r1 As System.Windows.Forms.PictureBox
    Friend WithEvents p5 As System.Windows.Forms.PictureBox
    Friend WithEvents p4 As System.Windows.Forms.PictureBox
    Friend WithEvents p3 As System.Windows.Forms.PictureBox
    Friend WithEvents p2 As System.Windows.Forms.PictureBox
    Friend WithEvents p1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox34 As System.Windows.Forms.PictureBox
    Friend WithEvents red_home1 As System.Windows.Forms.PictureBox
    Friend WithEvents red_home2 As System.Windows.Forms.PictureBox
    Friend WithEvents red_home3 As System.Windows.Forms.PictureBox
    Friend WithEvents red_home4 As System.Windows.Forms.PictureBox
    Friend WithEvents red_home5 As System.Windows.Forms.PictureBox
    Friend WithEvents red_home7 As System.Windows.Forms.PictureBox
    Friend WithEvents red_home6 As System.Windows.Forms.PictureBox
    Friend WithEvents purple_home1 As System.Windows.Forms.PictureBox
    Friend WithEvents x1 As System.Windows.Forms.PictureBox
    Friend WithEvents x2 As System.Windows.Forms.PictureBox
    Friend WithEvents x3 As System.Windows.Forms.PictureBox
    Friend WithEvents x4 As System.Windows.Forms.PictureBox
    Friend WithEvents x5 As System.Windows.Forms.PictureBox
    Friend WithEvents x7 As System.Windows.Forms.PictureBox
    Friend WithEvents x6 As System.Windows.Forms.PictureBox
    Friend WithEvents z1 As System.Windows.Forms.PictureBox
    Friend WithEvents z2 As System.Windows.Forms.PictureBox
    Friend WithEvents z3 As System.Windows.Forms.PictureBox
    Friend WithEvents z4 As System.Windows.Forms.PictureBox
    Friend WithEvents z5 As System.Windows.Forms.PictureBox
    Friend WithEvents z7 As System.Windows.Forms.PictureBox
    Friend WithEvents z6 As System.Windows.Forms.PictureBox
    Friend WithEvents c6 As System.Windows.Forms.PictureBox
    Friend WithEvents c7 As System.Windows.Forms.PictureBox
    Friend WithEvents c8 As System.Windows.Forms.PictureBox
    Friend WithEvents c9 As System.Windows.Forms.PictureBox
    Friend WithEvents c10 As System.Windows.Forms.PictureBox
    Friend WithEvents c11 As System.Windows.Forms.PictureBox
    Friend WithEvents c12 As System.Windows.Forms.PictureBox
    Friend WithEvents p23 As System.Windows.Forms.PictureBox
    Friend WithEvents r23 As System.Windows.Forms.PictureBox
    Friend WithEvents pctCurrPlayer As PictureBox
    Friend WithEvents spinner As PictureBox
    Friend WithEvents btn_spinner As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents pb_new As PictureBox
    Friend WithEvents txt_info As TextBox
    Friend WithEvents focus_kader As PictureBox
    Friend WithEvents park As PictureBox
    Friend WithEvents lst_log As ListBox
    Friend WithEvents Label2 As Label
    Friend WithEvents btn_clear As Button
    Friend WithEvents pb_bullet As PictureBox
    Friend WithEvents pb_temp As PictureBox
    Friend WithEvents moves As PictureBox
    Friend WithEvents SaveCurrentGameToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents LoadPreviousGameToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RemoveSavedGameToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents swapfield As PictureBox
    Friend WithEvents btn_stop As PictureBox

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
