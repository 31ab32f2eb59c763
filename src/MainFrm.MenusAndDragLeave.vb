' Routes the mouse and drag events of the board's PictureBox squares to the shared DoBoard
' routines, and handles the main menu, the spinner, the moves button, the stop button and the
' save/load menu items. A square's wrapper passes on the sender, and on a drop also the PictureBox
' carried in the drag data, so all board logic stays in the DoBoard routines. A roll runs in two
' steps: the spinner click starts Timer, and its Tick picks a score of 1 to 5, clears Waiting4Dice
' and calls ProcessThisTurn. The moves button shows MovesFrm, reads the chosen MoveIndex and
' replays that move through DoBoardDragDrop as if the piece had been dropped by hand. The handlers
' share the state strings in GameStage ("Running", "Idle"), the Waiting4Dice flag, the move lists
' and the CancelWasPressed flag that the modal dialogs set and these handlers reset.
Partial Public Class MainFrm
    Inherits System.Windows.Forms.Form

#Region "drag and drop events"
    ''' <summary>
    ''' The entered square is both the sender and the typed PictureBox; CType throws
    ''' InvalidCastException if this handler is ever wired to a control that is not a PictureBox.
    ''' </summary>
    Private Sub p19_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles p19.DragEnter
        Dim PB As PictureBox = CType(sender, PictureBox)
        DoBoardDragEnter(sender, e, PB)
    End Sub
    Private Sub p19_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles p19.DragDrop
        ' The drag data is expected to hold the source PictureBox. If another kind of data is
        ' dropped, GetData gives Nothing and sourceBox is Nothing.
        Dim sourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        ' The square the drop landed on, so DoBoardDragDrop gets both ends of the move without
        ' looking them up.
        Dim destinationBox As PictureBox = CType(sender, PictureBox)
        DoBoardDragDrop(sender, e, sourceBox, destinationBox)
    End Sub

    ''' <summary>
    ''' All mouse handling for the square lives in the shared DoBoard routines; these wrappers only
    ''' route the event so every square behaves alike.
    ''' </summary>
    Private Sub p19_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles p19.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub p19_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles p19.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub p19MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles p19.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub


    ''' <summary>
    ''' purple_home6 gets the same set of handlers as p19 and p18: drag enter, drag drop, mouse
    ''' move, mouse down and mouse enter, each forwarding to the same shared routine.
    ''' </summary>
    Private Sub purple_home6_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles purple_home6.DragEnter
        Dim PB As PictureBox = CType(sender, PictureBox)
        DoBoardDragEnter(sender, e, PB)
    End Sub
    Private Sub purple_home6_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles purple_home6.DragDrop
        Dim sourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim destinationBox As PictureBox = CType(sender, PictureBox)
        DoBoardDragDrop(sender, e, sourceBox, destinationBox)
    End Sub

    Private Sub purple_home6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles purple_home6.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub purple_home6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles purple_home6.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub purple_home6MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles purple_home6.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub


    ''' <summary>
    ''' p18 repeats the pattern; a square that must accept drops needs all of these handlers, or
    ''' that event is simply never forwarded for it.
    ''' </summary>
    Private Sub p18_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles p18.DragEnter
        Dim PB As PictureBox = CType(sender, PictureBox)
        DoBoardDragEnter(sender, e, PB)
    End Sub
    Private Sub p18_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles p18.DragDrop
        Dim sourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim destinationBox As PictureBox = CType(sender, PictureBox)
        DoBoardDragDrop(sender, e, sourceBox, destinationBox)
    End Sub

    Private Sub p18_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles p18.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub p18_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles p18.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub p18MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles p18.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' Each drag-leave handler passes the form field for its square instead of casting sender;
    ''' because Handles binds the handler to that one control, the field and sender are the same
    ''' object.
    ''' </summary>
    Private Sub r23_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles r23.DragLeave
        Dim PB As PictureBox = r23
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub p23_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles p23.DragLeave
        Dim PB As PictureBox = p23
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub c11_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c11.DragLeave
        Dim PB As PictureBox = c11
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub c12_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c12.DragLeave
        Dim PB As PictureBox = c12
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub c6_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c6.DragLeave
        Dim PB As PictureBox = c6
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub c7_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c7.DragLeave
        Dim PB As PictureBox = c7
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub c8_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c8.DragLeave
        Dim PB As PictureBox = c8
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub c9_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c9.DragLeave
        Dim PB As PictureBox = c9
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub c10_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c10.DragLeave
        Dim PB As PictureBox = c10
        DoBoardDragLeave(sender, e, PB)
    End Sub

    ''' <summary>
    ''' The red home squares follow the same pattern; the order of these handlers does not matter,
    ''' since Handles binds each one by control, not by position in the file.
    ''' </summary>
    Private Sub red_home1_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles red_home1.DragLeave
        Dim PB As PictureBox = red_home1
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub red_home2_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles red_home2.DragLeave
        Dim PB As PictureBox = red_home2
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub red_home3_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles red_home3.DragLeave
        Dim PB As PictureBox = red_home3
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub red_home4_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles red_home4.DragLeave
        Dim PB As PictureBox = red_home4
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub red_home5_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles red_home5.DragLeave
        Dim PB As PictureBox = red_home5
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub red_home7_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles red_home7.DragLeave
        Dim PB As PictureBox = red_home7
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub red_home6_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles red_home6.DragLeave
        Dim PB As PictureBox = red_home6
        DoBoardDragLeave(sender, e, PB)
    End Sub

    ''' <summary>
    ''' Purple home squares, one handler each; a new square added to the board needs its own handler
    ''' here or DoBoardDragLeave is never called for it.
    ''' </summary>
    Private Sub purple_home1_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles purple_home1.DragLeave
        Dim PB As PictureBox = purple_home1
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub purple_home2_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles purple_home2.DragLeave
        Dim PB As PictureBox = purple_home2
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub purple_home3_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles purple_home3.DragLeave
        Dim PB As PictureBox = purple_home3
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub purple_home4_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles purple_home4.DragLeave
        Dim PB As PictureBox = purple_home4
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub purple_home5_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles purple_home5.DragLeave
        Dim PB As PictureBox = purple_home5
        DoBoardDragLeave(sender, e, PB)
    End Sub

    ''' <summary>
    ''' The r and p track squares each forward drag-leave the same way, passing their own field.
    ''' </summary>
    Private Sub r5_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles r5.DragLeave
        Dim PB As PictureBox = r5
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub r4_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles r4.DragLeave
        Dim PB As PictureBox = r4
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub r3_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles r3.DragLeave
        Dim PB As PictureBox = r3
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub r2_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles r2.DragLeave
        Dim PB As PictureBox = r2
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub r1_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles r1.DragLeave
        Dim PB As PictureBox = r1
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub p5_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles p5.DragLeave
        Dim PB As PictureBox = p5
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub p4_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles p4.DragLeave
        Dim PB As PictureBox = p4
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub p3_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles p3.DragLeave
        Dim PB As PictureBox = p3
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub p2_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles p2.DragLeave
        Dim PB As PictureBox = p2
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub p1_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles p1.DragLeave
        Dim PB As PictureBox = p1
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub c13_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c13.DragLeave
        Dim PB As PictureBox = c13
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub c14_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c14.DragLeave
        Dim PB As PictureBox = c14
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub c15_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c15.DragLeave
        Dim PB As PictureBox = c15
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub c16_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c16.DragLeave
        Dim PB As PictureBox = c16
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub c17_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c17.DragLeave
        Dim PB As PictureBox = c17
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub r22_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles r22.DragLeave
        Dim PB As PictureBox = r22
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub r21_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles r21.DragLeave
        Dim PB As PictureBox = r21
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub r20_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles r20.DragLeave
        Dim PB As PictureBox = r20
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub r19_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles r19.DragLeave
        Dim PB As PictureBox = r19
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub r18_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles r18.DragLeave
        Dim PB As PictureBox = r18
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub purple_home7_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles purple_home7.DragLeave
        Dim PB As PictureBox = purple_home7
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub p22_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles p22.DragLeave
        Dim PB As PictureBox = p22
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub p21_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles p21.DragLeave
        Dim PB As PictureBox = p21
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub p20_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles p20.DragLeave
        Dim PB As PictureBox = p20
        DoBoardDragLeave(sender, e, PB)
    End Sub

    ''' <summary>
    ''' These last drag-leave handlers complete the full handler sets of p19, purple_home6 and p18
    ''' above.
    ''' </summary>
    Private Sub p19_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles p19.DragLeave
        Dim PB As PictureBox = p19
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub purple_home6_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles purple_home6.DragLeave
        Dim PB As PictureBox = purple_home6
        DoBoardDragLeave(sender, e, PB)
    End Sub

    Private Sub p18_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles p18.DragLeave
        Dim PB As PictureBox = p18
        DoBoardDragLeave(sender, e, PB)
    End Sub
#End Region

#Region "main menu code"
    ''' <summary>
    ''' A click only starts a roll while Waiting4Dice is set; at other times it is ignored. The
    ''' animated picture replaces the spinner image, and the result is chosen on the next Timer
    ''' tick.
    ''' </summary>
    Sub btn_spinner_Click(sender As Object, e As System.EventArgs) Handles btn_spinner.Click
        If Waiting4Dice = True Then
            spinner.Image = graphics.spinner_gif.Image
            Timer.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' If the roll was already used or the game went idle between the click and the tick (for
    ''' example after the stop button), the timer is switched off and no score is drawn.
    ''' </summary>
    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        If Waiting4Dice = False Or GameStage = "Idle" Then
            Timer.Enabled = False
            Exit Sub
        End If
        ' This flag is set before the roll and is not cleared in this routine.
        DiceClickBeingProcessed = True
        ' Randomize reseeds the generator from the system timer on each roll.
        Randomize()
        ' Rnd gives a value from 0 up to but not including 1, so 5 * Rnd lies in [0, 5), Int
        ' floors it to 0..4, and adding 1 gives 1..5. Example: Rnd = 0.73 gives 3.65, Int gives 3,
        ' and Score is 4, which shows spinner4.
        Score = Int((5 * Rnd())) + 1
        ' Each score swaps the animated picture for the matching still image of the result.
        Select Case Score
            Case 1
                spinner.Image = graphics.spinner1.Image
            Case 2
                spinner.Image = graphics.spinner2.Image
            Case 3
                spinner.Image = graphics.spinner3.Image
            Case 4
                spinner.Image = graphics.spinner4.Image
            Case 5
                spinner.Image = graphics.spinner5.Image
        End Select
        ' Disabling the timer limits each click to one tick. Clearing Waiting4Dice before
        ' ProcessThisTurn makes further spinner clicks do nothing and the hover images show the
        ' disabled state.
        Timer.Enabled = False
        Waiting4Dice = False
        ' The prompt names the player whose turn it is, through
        ' PlayerSequence(CurrentPlayer).myAlias.
        Info(PlayerSequence(CurrentPlayer).myAlias & " choose your moves")
        ProcessThisTurn()
    End Sub
    ''' <summary>
    ''' In a running game a Yes/No question guards the reset, and No only logs and leaves the game
    ''' as it is. Otherwise ChoosePlayers is shown modally. If the dialog set CancelWasPressed, the
    ''' flag is reset so later dialogs start clean and the board is not touched; only if it was not
    ''' set does SetUpNewgame run.
    ''' </summary>
    Private Sub NewGameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewGameToolStripMenuItem.Click
        If GameStage = "Running" Then
            Dim Answer As MsgBoxResult
            Answer = MsgBox("Realy stop current game and reset board?", vbYesNo Or vbQuestion, Title:="Game interrupted by user")
            If Answer = vbYes Then
                ChoosePlayers.ShowDialog()
                If CancelWasPressed Then
                    CancelWasPressed = False
                    Exit Sub
                End If
                Init.SetUpNewgame()
            Else
                Log("Game continues..")
            End If
        Else
            ChoosePlayers.ShowDialog()
            If CancelWasPressed Then
                CancelWasPressed = False
                Exit Sub
            End If
            Init.SetUpNewgame()
        End If
    End Sub
    ''' <summary>
    ''' The toolbar button repeats the menu item's steps exactly, so a change to one should be made
    ''' to both.
    ''' </summary>
    Private Sub pb_new_Click(sender As Object, e As EventArgs) Handles pb_new.Click
        If GameStage = "Running" Then
            Dim Answer As MsgBoxResult
            Answer = MsgBox("Realy stop current game and reset board?", vbYesNo Or vbQuestion, Title:="Game interrupted by user")
            If Answer = vbYes Then
                ChoosePlayers.ShowDialog()
                If CancelWasPressed Then
                    CancelWasPressed = False
                    Exit Sub
                End If
                Init.SetUpNewgame()
            Else
                Log("Game continues..")
            End If
        Else
            ChoosePlayers.ShowDialog()
            If CancelWasPressed Then
                CancelWasPressed = False
                Exit Sub
            End If
            Init.SetUpNewgame()
        End If
    End Sub
    ''' <summary>
    ''' The hover image appears only while a running game waits for a roll; otherwise the current
    ''' image is left as it is.
    ''' </summary>
    Private Sub btn_spinner_MouseEnter(sender As Object, e As System.EventArgs) Handles btn_spinner.MouseEnter
        If GameStage = "Running" And Waiting4Dice = True Then
            btn_spinner.Image = graphics.spinner_gotfocus.Image
        End If
    End Sub

    ''' <summary>
    ''' On leaving, the enabled or disabled picture is restored by the same test, so after a roll
    ''' the button shows as disabled.
    ''' </summary>
    Private Sub btn_spinner_MouseLeave(sender As Object, e As System.EventArgs) Handles btn_spinner.MouseLeave
        If GameStage = "Running" And Waiting4Dice = True Then
            btn_spinner.Image = graphics.spinner_enabled.Image
        Else
            btn_spinner.Image = graphics.spinner_disabled.Image
        End If
    End Sub

    ''' <summary>
    ''' Help Menu
    ''' </summary>
    Private Sub GameRulesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GameRulesToolStripMenuItem.Click
        ' The path is built from the folder of the executable named in command-line argument 0, so
        ' Rules.chm is looked up beside the program rather than in the working directory.
        Dim appPath As String = IO.Path.Combine(IO.Path.GetDirectoryName(System.Environment.GetCommandLineArgs(0)), "Rules.chm")
        ' Help.ShowHelp opens the compiled help file with the system help viewer, owned by this
        ' form.
        Help.ShowHelp(Me, appPath)
    End Sub

    Private Sub AboutAgonTheQueensGuardsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutAgonTheQueensGuardsToolStripMenuItem.Click
        frmAbout.ShowDialog()
    End Sub

    Private Sub ProfessorFinkelsAgonGameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfessorFinkelsAgonGameToolStripMenuItem.Click
        Try
            ' The PDF is looked up in the application's own folder.
            Dim filePath As String = System.IO.Path.Combine(My.Application.Info.DirectoryPath, "senet-ur.pdf")
            If IO.File.Exists(filePath) Then
                ' Under Mono the file is handed to xdg-open, which opens the desktop's PDF viewer;
                ' elsewhere Process.Start opens it with the program associated with .pdf. If that
                ' fails, it throws, and the message box below reports that.
                If Environment.OSVersion.Platform = PlatformID.Unix Then
                    ' The path is wrapped in quotes so that a folder name with spaces reaches
                    ' xdg-open as one argument.
                    Process.Start("xdg-open", """" & filePath & """")
                Else
                    Process.Start(filePath)
                End If
            Else
                ' A missing file is reported without raising an exception; the Catch below handles
                ' only failures to start the viewer.
                MsgBox("PDF file not found", MsgBoxStyle.Information, "The game says:")
            End If
        Catch ex As Exception
            MsgBox("Error opening file: " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")
        End Try
    End Sub

    Private Sub AboutProfessorIrvingFinkelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutProfessorIrvingFinkelToolStripMenuItem.Click
        Finkel.ShowDialog()
    End Sub

#End Region

#Region "operator interference"                                          'operator interference
    ''' <summary>
    ''' Forward moves take priority: the backward list is used only when PossibleMoves is Nothing.
    ''' The analysis routines work on PossibleMoves, MovesFrm then sets MoveIndex, and a MoveIndex
    ''' of -1 is taken as no choice.
    ''' </summary>
    Private Sub moves_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles moves.Click
        'first the forward moves
        If PossibleMoves IsNot Nothing Then
            ' A colour other than "Purple" or "Red" matches no case, so no analysis or dialog
            ' happens, but the MoveIndex check below still runs with whatever value MoveIndex
            ' already holds.
            Select Case PlayerSequence(CurrentPlayer).myColor
                Case "Purple"
                    AnalysePurpleMoves()
                    MovesFrm.ShowDialog()
                Case "Red"
                    AnalyseRedmoves()
                    MovesFrm.ShowDialog()
            End Select
            ' DoEvents lets the form handle pending messages, such as repainting after the dialog
            ' closes, before the board is changed.
            System.Windows.Forms.Application.DoEvents()
            If MoveIndex <> -1 Then
                Dim sourceBox As PictureBox = (PossibleMoves(MoveIndex).Source)
                Dim destinationBox As PictureBox = (PossibleMoves(MoveIndex).Destination)
                ' The chosen move is replayed through the same routine as a manual drop, with the
                ' destination as sender and Nothing as the event data, so DoBoardDragDrop must
                ' cope with e being Nothing.
                DoBoardDragDrop(destinationBox, Nothing, sourceBox, destinationBox)
            End If
        ElseIf PossibleBackWardsMoves IsNot Nothing Then
            ' The analysis routines read only PossibleMoves, so the backward list is copied into a
            ' new PossibleMoves array of the same length. Example: 3 backward moves give indices 0
            ' to 2.
            ReDim PossibleMoves(0 To PossibleBackWardsMoves.Length - 1)
            Dim index As Integer = 0
            For index = 0 To PossibleBackWardsMoves.Length - 1
                PossibleMoves(index) = PossibleBackWardsMoves(index)
            Next
            'possiblemoves is now a copy of possiblbackwardsmoves, which can be recalulated by the AnalyseMovesroutine
            Select Case PlayerSequence(CurrentPlayer).myColor
                Case "Purple"
                    AnalysePurpleMoves()                                                'modifies possiblemoves
                    ' The analysed entries are copied back by index, which relies on the analysis
                    ' keeping the array length. PossibleMoves is then set to Nothing again, so the
                    ' turn still shows only backward moves.
                    For index = 0 To PossibleBackWardsMoves.Length - 1
                        PossibleBackWardsMoves(index) = PossibleMoves(index)           're-store 
                    Next
                    PossibleMoves = Nothing
                    MovesFrm.ShowDialog()

                Case "Red"
                    AnalyseRedmoves()                                                   'idem
                    For index = 0 To PossibleBackWardsMoves.Length - 1
                        PossibleBackWardsMoves(index) = PossibleMoves(index)             're-store
                    Next
                    PossibleMoves = Nothing
                    MovesFrm.ShowDialog()
            End Select
            System.Windows.Forms.Application.DoEvents()
            If MoveIndex <> -1 Then
                ' Here MoveIndex indexes the backward list, because PossibleMoves was set to
                ' Nothing before the dialog opened.
                Dim sourceBox As PictureBox = (PossibleBackWardsMoves(MoveIndex).Source)
                Dim destinationBox As PictureBox = (PossibleBackWardsMoves(MoveIndex).Destination)
                DoBoardDragDrop(destinationBox, Nothing, sourceBox, destinationBox)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The button looks active while either move list exists; Or evaluates both tests, and both are
    ''' plain Nothing checks.
    ''' </summary>
    Private Sub moves_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles moves.MouseEnter
        If PossibleMoves IsNot Nothing Or PossibleBackWardsMoves IsNot Nothing Then
            moves.Image = graphics.moves_gotfocus.Image
        Else
            moves.Image = graphics.moves_disabled.Image
        End If
    End Sub
    Private Sub moves_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles moves.MouseLeave
        ' Leaving restores the enabled or disabled picture by the same test, so the button matches
        ' whether a move list exists.
        If PossibleMoves IsNot Nothing Or PossibleBackWardsMoves IsNot Nothing Then
            moves.Image = graphics.moves_enabled.Image
        Else
            moves.Image = graphics.moves_disabled.Image
        End If
    End Sub
    ''' <summary>
    ''' Only a running game can be saved. The Savegame dialog does the saving, and any cancel flag
    ''' it set is reset here.
    ''' </summary>
    Private Sub SaveCurrentGame(sender As Object, e As EventArgs) Handles SaveCurrentGameToolStripMenuItem.Click
        If GameStage <> "Running" Then
            MsgBox("One can only save running Games.", vbInformation Or vbOKOnly, "Senet-Ur says:")
            Exit Sub
        End If
        Savegame.ShowDialog()
        If CancelWasPressed Then CancelWasPressed = False
    End Sub
    ''' <summary>
    ''' The question is asked only in a running game; answering No leaves the game untouched. The
    ''' Restoregame dialog does the loading itself.
    ''' </summary>
    Private Sub LoadPreviousGame_Click(sender As Object, e As EventArgs) Handles LoadPreviousGameToolStripMenuItem.Click
        If GameStage = "Running" Then
            Dim Answer As MsgBoxResult
            Answer = MsgBox("Realy stop current game and restore a previous game?", vbYesNo Or vbQuestion, Title:="Game interrupted by user")
            Select Case Answer
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.No
                    Exit Sub
            End Select
        End If
        Restoregame.ShowDialog()
        If CancelWasPressed Then CancelWasPressed = False
    End Sub
    ''' <summary>
    ''' The removal dialog opens whatever the game state is.
    ''' </summary>
    Private Sub RemovesavedGame_Click(sender As Object, e As EventArgs) Handles RemoveSavedGameToolStripMenuItem.Click
        RemoveSaveGames.ShowDialog()
    End Sub
    ''' <summary>
    ''' UserBreaksOffGame is set for the game routines to see. Setting GameStage to "Idle" makes a
    ''' pending Timer tick stop and keeps the spinner and stop hover images disabled. The message is
    ''' sent to Bericht, the log and the info line.
    ''' </summary>
    Private Sub btn_stop_Click(sender As Object, e As EventArgs) Handles btn_stop.Click
        UserBreaksOffGame = True
        GameStage = "Idle"
        Bericht("User has ended this Game")
        Log("User has ended this Game")
        Info("Game Idle")
        GameStage = "Idle"
        btn_spinner.Image = graphics.spinner_disabled.Image
        ' DoEvents repaints the disabled spinner image before the button itself is disabled.
        Application.DoEvents()
        btn_spinner.Enabled = False
        ' In this single-line If, both statements after Then run only when pb_temp is visible; a
        ' hidden pb_temp keeps its current location.
        If pb_temp.Visible Then pb_temp.Visible = False : pb_temp.Location = New Point(548, 59)
        btn_stop.Image = graphics.pb_stop_disabled.Image
        btn_stop.Enabled = False
    End Sub

    Private Sub btn_clear_Click(sender As Object, e As EventArgs) Handles btn_clear.Click
        ' Empties the Game Info list; the game goes on logging into it.
        lst_log.Items.Clear()
    End Sub

    ''' <summary>
    ''' The stop button shows its hover image only while a game is running.
    ''' </summary>
    Private Sub btn_stop_MouseEnter(sender As Object, e As System.EventArgs) Handles btn_stop.MouseEnter
        If GameStage = "Running" Then btn_stop.Image = graphics.pb_stop_gotfocus.Image
    End Sub

    ''' <summary>
    ''' Leaving restores the enabled picture while running and the disabled picture otherwise,
    ''' matching the state btn_stop_Click leaves behind.
    ''' </summary>
    Private Sub btn_stop_MouseLeave(sender As Object, e As System.EventArgs) Handles btn_stop.MouseLeave
        If GameStage = "Running" Then
            btn_stop.Image = graphics.pb_stop_enabled.Image
        Else
            btn_stop.Image = graphics.pb_stop_disabled.Image
        End If
    End Sub
    ''' <summary>
    ''' In a running game the user must confirm; the game is then set to Idle, the form closed, the
    ''' message loop ended, and End stops the process at once. Cancel only logs. When no game runs,
    ''' the program exits without asking.
    ''' </summary>
    Private Sub ExitGameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitGameToolStripMenuItem.Click
        If GameStage = "Running" Then
            Dim Answer As MsgBoxResult
            Answer = MsgBox(" Please confirm to Stop and Exit this game.", vbOKCancel Or vbQuestion, Title:="DuodecimScripta asks:")
            If Answer = vbOK OrElse Answer = vbYes Then
                GameStage = "Idle"
                Me.Close()
                Application.Exit()
                End
            Else
                Log("Game continues..")
            End If
        Else
            Me.Close()
            Application.Exit()
            End
        End If
    End Sub

#End Region

End Class
