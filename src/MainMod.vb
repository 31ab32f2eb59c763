''' <summary>
''' Runs the board play of a two-player race game on a Windows Forms board made of PictureBox cells.
''' It covers turn flow, move checks, piece animation, strikes and logging. Each cell's Tag holds
''' the base-location name of the piece on it, or is empty when the cell is free, while GetPawnInx
''' finds a piece by comparing MyCurrentLocation names, so every move routine must keep Tag, Image
''' and MyCurrentLocation in step. After a spin, ProcessThisTurn lists the moves and then either
''' waits for a human drag (MouseDown, MouseMove, DragEnter, DragDrop) or plays a listed move for
''' the computer. DoBoardDragDrop applies the move and usually ends in SwapPlayers, with
''' CurrentPlayer, Score, MovingForWards and the Waiting4 flags shared as module-level state.
''' </summary>
Module MainMod

    ''' <summary>
    ''' Exchanges the pieces on two cells. The piece on pb_sender goes through MainFrm.swapfield
    ''' because MoveFromA2B overwrites the destination image and clears the source's Image and Tag.
    ''' The moves must run in this order: pb_sender to swapfield, pb_source to pb_sender, then
    ''' swapfield to pb_source. PawnInx is the piece that started on pb_source and
    ''' PawnInxOnDestination the one that started on pb_sender.
    ''' </summary>
    Public Sub SwapPlaces(
        ByVal pb_source As PictureBox,
        ByVal pb_sender As PictureBox,
        ByVal PawnInx As Integer,
        ByVal PawnInxOnDestination As Integer)

        MainFrm.swapfield.Visible = True

        MoveFromA2B(pb_sender, MainFrm.swapfield)
        MoveFromA2B(pb_source, pb_sender)
        MoveFromA2B(MainFrm.swapfield, pb_source)

        ' MoveFromA2B blanked the Tag of every cell it moved from, so both occupancy Tags are
        ' rebuilt here: pb_source now holds the destination piece and pb_sender the dragged piece.
        pb_source.Tag = Pawns(PawnInxOnDestination).MyBaseLocation.Name
        pb_sender.Tag = Pawns(PawnInx).MyBaseLocation.Name

        Pawns(PawnInxOnDestination).MyCurrentLocation = pb_source
        Pawns(PawnInx).MyCurrentLocation = pb_sender

    End Sub

    ''' <summary>
    ''' Applies one move from pb_source to pb_sender, both for a human drop and when ProcessThisTurn
    ''' plays the computer's move with e as Nothing; sender and e are not read. It spends the
    ''' current throw, resolves a strike or a backward swap, animates the move and updates Tag and
    ''' MyCurrentLocation. It then acts on the landing cell: rosettes grant another spin, cells 18,
    ''' 19 and 23 have their own rules, and the remaining cases pass the turn through SwapPlayers.
    ''' Exceptions are shown in a message box.
    ''' </summary>
    Public Sub DoBoardDragDrop(ByRef sender As Object, ByRef e As DragEventArgs,
                               ByVal pb_source As PictureBox, ByVal pb_sender As PictureBox)


        Try


            ' Taken while the dragged piece's MyCurrentLocation still names pb_source; it is
            ' reassigned to pb_sender further down.
            Dim DragInx As Integer = GetPawnInx(pb_source)

            Dim DropInx As Integer = -1
            Dim PawnDestination As PawnRecord

            Dim OpponentColor As String = ""
            Dim txt As String

            ' Dropping a piece back on its own cell is not a move, so the throw stays unused and
            ' the turn is not passed.
            If pb_sender.Name = pb_source.Name Then
                Exit Sub
            End If


            ' Hides the drop-highlight frame and parks it on MainFrm.park so it no longer overlays
            ' a board cell.
            If MainFrm.focus_kader.Visible Then
                MainFrm.focus_kader.Visible = False
                MainFrm.focus_kader.Parent = MainFrm.park
            End If

            ' Clears any image left on the two cell-23 controls; a piece that lands there is moved
            ' on to its finish location further below.
            MainFrm.r23.Image = Nothing
            MainFrm.p23.Image = Nothing

            ' Clearing both move lists marks the current throw as used.
            If PossibleMoves IsNot Nothing Or PossibleBackWardsMoves IsNot Nothing Then
                'bestemming en eventueel slag gelukt

                PossibleMoves = Nothing
                PossibleBackWardsMoves = Nothing
                MainFrm.moves.Enabled = False
                MainFrm.moves.Image = graphics.moves_disabled.Image

            End If

            ' Lets the form repaint the disabled moves button before the animation loops begin.
            Application.DoEvents()


            ' Only Red and Purple are mapped to an opponent colour.
            Select Case PlayerSequence(CurrentPlayer).myColor

                Case "Purple"
                    OpponentColor = "Red"
                Case "Red"
                    OpponentColor = "Purple"

            End Select

            ' A non-empty Tag marks an occupied destination; DropInx stays -1 for an empty cell.
            If pb_sender.Tag <> "" Then
                DropInx = GetPawnInx(pb_sender)
            End If

            '--------------------
            If DropInx <> -1 And MovingForWards Then

                ' Forward onto an occupied cell: only an opponent's piece is struck here, and any
                ' other occupant falls through to the plain move below.
                PawnDestination = Pawns(DropInx)

                If PawnDestination.MyColor = OpponentColor Then

                    'losse pion slaan
                    txt = PlayerSequence(CurrentPlayer).myAlias & " strikes a " & OpponentColor & " piece on " & Cell2Verbose(pb_sender)

                    Log(txt)

                    ' The opponent is sent to its base by StrikePawn, then the shared move code
                    ' below slides the striking piece onto the freed cell.
                    Shoot(pb_source, pb_sender) 'visueel state the same
                    StrikePawn(pb_sender.Name) ' fysiek naar home-base
                    ' StrikePawn blanks the struck cell's Tag but does not set the base cell's, so
                    ' the base Tag is filled here to mark the piece as standing there.
                    PawnDestination.MyCurrentLocation = PawnDestination.MyBaseLocation
                    PawnDestination.MyBaseLocation.Tag = PawnDestination.MyBaseLocation.Name

                End If

            ElseIf DropInx <> -1 And Not MovingForWards Then


                ' Backward onto an occupied cell: the two pieces trade places and the turn ends at
                ' once, skipping the landing-cell rules below.
                txt = "Swapping places"
                Log(txt)

                SwapPlaces(pb_source, pb_sender, DragInx, DropInx)
                SwapPlayers()
                Exit Sub

            End If

            ' Plain move, also reached after a strike; afterwards pb_sender shows the piece and
            ' pb_source is blank.
            MoveFromA2B(pb_source, pb_sender)

            ' The occupancy Tag stores the moving piece's base-location name; other routines test
            ' it for emptiness to tell whether a cell is taken.
            pb_sender.Tag = Pawns(DragInx).MyBaseLocation.Name
            pb_source.Tag = "" 'lost his location

            Pawns(DragInx).MyCurrentLocation = pb_sender

            txt = PlayerSequence(CurrentPlayer).myAlias & " moves from " & Cell2Verbose(pb_source) & " to " & Cell2Verbose(pb_sender)
            Log(txt)
            Application.DoEvents()

            ' Landing-cell rules keyed on the destination control name; the rosettes p5, r5, c9,
            ' c13 and c17 are the same cells both validators treat as safe from opponents.
            Select Case pb_sender.Name
                Case MainFrm.p5.Name, MainFrm.r5.Name, MainFrm.c9.Name, MainFrm.c13.Name, MainFrm.c17.Name
                    'rosetten
                    If MovingForWards Then
                        ' Only a forward landing earns the extra spin: SwapPlayers is not called,
                        ' so the current player keeps the turn, and the flags are reset so the
                        ' spinner accepts a new throw.
                        txt = PlayerSequence(CurrentPlayer).myAlias & " has landed on a Rosette and is permitted an extra turn."
                        Log(txt)
                        Info("Extra turn for " & PlayerSequence(CurrentPlayer).myAlias & ". Spin the Spinner and make your move.")
                        Waiting4Dice = True
                        Waiting4Selection = False
                        DiceClickBeingProcessed = False

                        MainFrm.btn_spinner.Enabled = True
                        MainFrm.btn_spinner.Image = graphics.spinner_enabled.Image

                        MainFrm.pctCurrPlayer.Select()

                        ' A computer player spins straight away by calling the spinner button
                        ' handler directly.
                        If PlayerSequence(CurrentPlayer).myTypeOfPlayer = Init.ComputerOpponent Then
                            MainFrm.btn_spinner_Click(vbNull, Nothing)
                        End If

                    Else
                        ' A backward landing on a rosette ends the turn like any other cell.
                        txt = PlayerSequence(CurrentPlayer).myAlias & " has landed backwards on a Rosette and is NOT permitted an extra turn."
                        Log(txt)
                        SwapPlayers()

                    End If

                Case MainFrm.p18.Name, MainFrm.r18.Name
                    'eind rechtsonder
                    txt = PlayerSequence(CurrentPlayer).myAlias & ", this piece has landed on The House of Happiness and may now be born off"
                    Log(txt)
                    ' ValidateMoveForward refuses an empty cell above 18 unless this flag is set,
                    ' and this is where it is set, so a piece must land on 18 before going
                    ' further.
                    Pawns(DragInx).EnteredTheHouseOfHappiness = True
                    SwapPlayers()

                Case MainFrm.p19.Name, MainFrm.r19.Name
                    'waterposities
                    txt = PlayerSequence(CurrentPlayer).myAlias & ", this piece has landed on The House of Water and must return to the House of Rebirth."
                    Log(txt)

                    ' Holds the UI for one second so the landing on cell 19 is seen before the
                    ' piece is moved back.
                    System.Threading.Thread.Sleep(1000)

                    ' Each colour has its own cell 19 and cell 1; the branch is chosen by which
                    ' control was landed on.
                    If pb_sender.Name = MainFrm.p19.Name Then

                        ' Any piece already on p1 is sent to its own base first, so the returning
                        ' piece gets a free cell.
                        Dim BlockerInx As Integer = -1

                        'kijken of iets zit op P19 en schuif naar P01
                        If MainFrm.p1.Tag <> "" Then
                            BlockerInx = GetPawnInx(MainFrm.p1)
                        End If
                        If BlockerInx > -1 Then
                            txt = "Piece on House of Rebirth is sent off board."
                            Log(txt)
                            ' MoveFromA2B blanks p1's Tag; the bumped piece's base Tag is then set
                            ' to mark it home.
                            MoveFromA2B(MainFrm.p1, Pawns(BlockerInx).MyBaseLocation)
                            Pawns(BlockerInx).MyCurrentLocation = Pawns(BlockerInx).MyBaseLocation
                            Pawns(BlockerInx).MyBaseLocation.Tag = Pawns(BlockerInx).MyBaseLocation.Name
                        End If

                        ' pb_sender's Tag was set to the dragged piece above, so it is blanked
                        ' again after this move and p1 takes over the occupancy Tag.
                        MoveFromA2B(pb_sender, MainFrm.p1)

                        pb_sender.Tag = ""
                        Pawns(DragInx).MyCurrentLocation = MainFrm.p1
                        MainFrm.p1.Tag = Pawns(DragInx).MyBaseLocation.Name

                    Else
                        ' Same steps for the other colour, using r1 instead of p1.
                        Dim BlockerInx As Integer = -1
                        'kijken of iets zit op R19 en schuif naar R01
                        If MainFrm.r1.Tag <> "" Then
                            BlockerInx = GetPawnInx(MainFrm.r1)
                        End If
                        If BlockerInx > -1 Then
                            txt = "Piece on House of Rebirth is sent off board."
                            Log(txt)
                            MoveFromA2B(MainFrm.r1, Pawns(BlockerInx).MyBaseLocation)
                            Pawns(BlockerInx).MyCurrentLocation = Pawns(BlockerInx).MyBaseLocation
                            Pawns(BlockerInx).MyBaseLocation.Tag = Pawns(BlockerInx).MyBaseLocation.Name
                        End If

                        MoveFromA2B(pb_sender, MainFrm.r1)

                        pb_sender.Tag = ""
                        Pawns(DragInx).MyCurrentLocation = MainFrm.r1
                        MainFrm.r1.Tag = Pawns(DragInx).MyBaseLocation.Name
                    End If

                    SwapPlayers()

                Case MainFrm.r23.Name, MainFrm.p23.Name
                    ' finish
                    System.Threading.Thread.Sleep(1000)
                    ' After a one-second pause the piece goes to its finish location and is marked
                    ' finished; pb_sender is blanked so cell 23 is free for the next piece.
                    MoveFromA2B(pb_sender, Pawns(DragInx).MyFinishLocation)
                    pb_sender.Tag = ""
                    pb_sender.Image = Nothing
                    Pawns(DragInx).MyCurrentLocation = Pawns(DragInx).MyFinishLocation
                    Pawns(DragInx).Finished = True
                    ' On a win the turn is not passed, and Check4Win has already set the game
                    ' stage to Idle.
                    If Check4Win() Then
                        MsgBox(PlayerSequence(CurrentPlayer).myAlias & " has won the Game",
                               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Game Over!")

                        txt = PlayerSequence(CurrentPlayer).myAlias & " has won the Game"
                        Log(txt)

                        Info("Game Over")

                    Else
                        SwapPlayers()
                    End If

                Case Else


                    ' Any other cell simply passes the turn.
                    SwapPlayers()
            End Select

        Catch ex As Exception
            ' Error details go to the debug file only in debug runs; the message box appears on
            ' every caught error.
            If Debugrun Then WriteLog("------ERROR DUMP------")
            If Debugrun Then WriteLog("[DoBoardDragDrop] Error")
            If Debugrun Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun Then WriteLog(ex.Message)
            If Debugrun Then WriteLog(ex.StackTrace)
            If Debugrun Then WriteLog("----------------------")
            MsgBox("[DoBoardDragDrop] Error: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Counts the current player's finished pieces across all of Pawns and reports a win only when
    ''' the count is exactly 7. On a win it also switches GameStage to Idle, disables the stop and
    ''' moves buttons, and logs and shows the result. With 6 finished pieces it returns False and
    ''' changes nothing.
    ''' </summary>
    Public Function Check4Win() As Boolean
        Dim txt As String

        Check4Win = False
        Dim Counter As Integer = 0
        For t = 0 To Pawns.Length - 1
            If Pawns(t).MyColor = PlayerSequence(CurrentPlayer).myColor And Pawns(t).Finished Then
                Counter += 1
            End If
        Next

        If Counter = 7 Then
            Check4Win = True

            GameStage = "Idle"
            MainFrm.moves.Enabled = False

            MainFrm.btn_stop.Image = graphics.pb_stop_disabled.Image
            MainFrm.btn_stop.Enabled = False

            MainFrm.moves.Image = graphics.moves_disabled.Image

            txt = PlayerSequence(CurrentPlayer).myAlias & " has won."
            Log(txt)
            txt = PlayerSequence(CurrentPlayer).myAlias & " Games over."
            Log(txt)

            Info(PlayerSequence(CurrentPlayer).myAlias & " you have won the Game.")

        End If

    End Function

    ''' <summary>
    ''' Hides the drop-highlight frame when a drag leaves a cell; the arguments are not read.
    ''' </summary>
    Public Sub DoBoardDragLeave(ByRef sender As Object, ByRef e As EventArgs, ByRef pb As PictureBox)

        If MainFrm.focus_kader.Visible Then
            MainFrm.focus_kader.Visible = False
            MainFrm.focus_kader.Parent = MainFrm.park
        End If

    End Sub

    ''' <summary>
    ''' Shows the drop-highlight frame inside the cell being dragged over, but only if that cell
    ''' accepts drops, which DoBoardMouseDown limits to the picked piece's destination. The effect
    ''' is always Copy, matching the DoDragDrop call in DoBoardMouseMove, and the pb argument is not
    ''' read.
    ''' </summary>
    Public Sub DoBoardDragEnter(ByRef sender As Object, ByRef e As DragEventArgs, ByVal pb As PictureBox)
        Dim pb_temp As PictureBox
        pb_temp = CType(sender, PictureBox)
        e.Effect = DragDropEffects.Copy
        If pb_temp.AllowDrop Then
            ' Reparenting to the cell lets Location (0, 0) put the frame at the cell's own
            ' top-left corner.
            MainFrm.focus_kader.Parent = pb_temp
            MainFrm.focus_kader.Location = New Point(0, 0)
            MainFrm.focus_kader.Visible = True
            MainFrm.focus_kader.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Starts a human move on a left press. A piece of the current player's colour with CanMove set
    ''' arms MouseIsDown, but only while the game is not Idle and no spin is awaited; drops are then
    ''' enabled on that piece's Destination cell only. In debug runs a right press shows the cell's
    ''' piece details instead.
    ''' </summary>
    Public Sub DoBoardMouseDown(sender As Object, e As MouseEventArgs)
        Try

            If Debugrun Then WriteLog("[ DoBoardMouseDown] start")

            Dim pb As PictureBox = sender
            Dim DragInx As Integer

            ' An empty Tag or "-1" means no piece; a Tag with no piece located on this cell ends
            ' the handler.
            If pb.Tag = "" Or pb.Tag = "-1" Then
                DragInx = -1
                If Debugrun Then WriteLog("[ DoBoardMouseDown] inx=" & DragInx)
            Else
                DragInx = GetPawnInx(pb)

                If DragInx = -1 Then
                    Exit Sub
                End If

            End If

            If e.Button = MouseButtons.Left And DragInx >= 0 Then
                If Debugrun Then WriteLog("[ DoBoardMouseDown] left button")
                If GameStage = "Idle" Then
                    If Debugrun Then WriteLog("[ DoBoardMouseDown] exit-game idle")
                    Exit Sub
                End If

                If Waiting4Dice Then
                    If Debugrun Then WriteLog("[ DoBoardMouseDown] exit-waiting for dice")
                    Exit Sub
                End If

                If Pawns(DragInx).MyColor = PlayerSequence(CurrentPlayer).myColor _
                    And Pawns(DragInx).CanMove Then

                    If Debugrun Then WriteLog("[ DoBoardMouseDown] good color and I can move")

                    ' MouseIsDown is read by DoBoardMouseMove to start the drag.
                    MouseIsDown = True
                    ' All board cells are closed to drops first, then only the legal destination
                    ' is reopened, so a drop anywhere else is refused.
                    DisAllowDropInALL()
                    Pawns(DragInx).Destination.AllowDrop = True

                Else
                    If Debugrun Then WriteLog("[ DoBoardMouseDown] not the rite pwan")
                End If

            ElseIf e.Button = MouseButtons.Right And Debugrun Then

                'info bericht schrijven
                If Debugrun Then WriteLog("[ DoBoardMouseDown] right button")

                If DragInx = -1 Then
                    MsgBox("No Pawn info available", MsgBoxStyle.Information, "Game says")
                Else
                    MsgBox("Pawn Info:" & ControlChars.NewLine &
                    "Location :" & pb.Name & ControlChars.NewLine &
                    "Allow DragDrop : " & pb.AllowDrop & ControlChars.NewLine &
                    "Tag : " & pb.Tag & ControlChars.NewLine &
                    "Pawn Index: " & DragInx.ToString & ControlChars.NewLine &
                "Can Move :" & Pawns(DragInx).CanMove & ControlChars.NewLine &
                "Can Bear off:" & Pawns(DragInx).EnteredTheHouseOfHappiness & ControlChars.NewLine,
                MsgBoxStyle.Information, "Game says")
                End If

            End If

        Catch ex As Exception
            If Debugrun Then WriteLog("------ERROR DUMP------")
            If Debugrun Then WriteLog("[DoBoardMouseDown] Error")
            If Debugrun Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun Then WriteLog(ex.Message)
            If Debugrun Then WriteLog(ex.StackTrace)
            If Debugrun Then WriteLog("----------------------")
            MsgBox("[DoBoardMouseDown] Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a left press armed by DoBoardMouseDown into a drag of the cell's PictureBox.
    ''' DoDragDrop does not return until the drag ends, so any drop handling has finished by then.
    ''' MouseIsDown is cleared afterwards so one press starts one drag at most.
    ''' </summary>
    Public Sub DoBoardMouseMove(ByRef sender As Object, ByRef e As MouseEventArgs)

        Try

            Dim pb As PictureBox
            pb = CType(sender, PictureBox)
            ' Moving over an empty cell disarms any pending press.
            If pb.Tag = "" Then
                MouseIsDown = False
                Exit Sub
            End If
            If GetPawnInx(pb) = -1 Then

                Exit Sub

            End If

            If e.Button = MouseButtons.Left And MouseIsDown Then

                sender.DoDragDrop(sender, DragDropEffects.Copy)

            End If

            MouseIsDown = False

        Catch ex As Exception
            If Debugrun Then WriteLog("------ERROR DUMP------")
            If Debugrun Then WriteLog("[DoBoardMouseMove] Error")
            If Debugrun Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun Then WriteLog(ex.Message)
            If Debugrun Then WriteLog(ex.StackTrace)
            If Debugrun Then WriteLog("----------------------")
            MsgBox("[DoBoardMouseMove] Error: " & ex.Message)
        End Try

    End Sub

    Public Sub DoBoardMouseEnter(ByRef sender As Object, ByRef e As EventArgs)
    End Sub

    ''' <summary>
    ''' Passes the turn by toggling CurrentPlayer between 0 and 1 (2 wraps to 0); index 0 shows the
    ''' red marker and index 1 the purple one. The flags are reset so the next spin is expected and
    ''' moves count forward again. For a computer player it calls the spinner handler directly, so
    ''' that player's turn starts without a click.
    ''' </summary>
    Public Sub SwapPlayers()

        ' Waiting4Dice makes DoBoardMouseDown ignore piece presses until the new player spins.
        Waiting4Dice = True
        CurrentPlayer += 1
        If CurrentPlayer = 2 Then CurrentPlayer = 0

        Select Case CurrentPlayer
            Case 0
                MainFrm.pctCurrPlayer.Image = graphics.red_40.Image
            Case 1
                MainFrm.pctCurrPlayer.Image = graphics.purple_40.Image
        End Select

        Dim txt As String = "Turn goes to " & PlayerSequence(CurrentPlayer).myAlias
        Log(txt)

        Waiting4Selection = False 'end of waiting for selection
        DiceClickBeingProcessed = False
        MovingForWards = True

        MainFrm.btn_spinner.Enabled = True
        MainFrm.btn_spinner.Image = graphics.spinner_enabled.Image

        MainFrm.pctCurrPlayer.Select()


        Select Case PlayerSequence(CurrentPlayer).myTypeOfPlayer

            Case Init.HumanOpponent
                MainFrm.txt_info.Text = PlayerSequence(CurrentPlayer).myAlias & ", throw the dice."
                Info(PlayerSequence(CurrentPlayer).myAlias & ", throw the dice.")
            Case Init.ComputerOpponent
                MainFrm.txt_info.Text = "Computer Opponent " & PlayerSequence(CurrentPlayer).myAlias & " casts the dice."
                Info("Computer Opponent " & PlayerSequence(CurrentPlayer).myAlias & " casts the die.")

                MainFrm.btn_spinner_Click(vbNull, Nothing)

        End Select

    End Sub

    ''' <summary>
    ''' Runs after a spin. It stops if the user has ended the game, disables the spinner, gets the
    ''' forward moves and then branches by player type. A computer plays index 0 of PossibleMoves
    ''' after AnalyseRedmoves or AnalysePurpleMoves, or index 0 of PossibleBackWardsMoves when no
    ''' forward move exists, by calling DoBoardDragDrop directly. A human is prompted and the moves
    ''' button is enabled. When no move of either kind exists, the turn passes.
    ''' </summary>
    Public Sub ProcessThisTurn()
        Try


            Dim txt As String

            If UserBreaksOffGame Then
                GameStage = "Idle"
                Bericht("User has ended this Game")
                txt = "User has ended this Game"
                Log(txt)
                Info("Game Idle")
                Exit Sub

            End If

            ' MovingForWards starts True each turn and is cleared below only when a backward move
            ' is forced; DoBoardDragDrop reads it to choose between a strike and a swap.
            Waiting4Selection = True
            MovingForWards = True

            MainFrm.btn_spinner.Image = graphics.spinner_disabled.Image
            Application.DoEvents()

            MainFrm.btn_spinner.Enabled = False
            DiceClickBeingProcessed = False

            GetPossibleMoves()

            If PossibleMoves IsNot Nothing Then

                MainFrm.moves.Enabled = True
                MainFrm.moves.Image = graphics.moves_enabled.Image

            End If

            If PlayerSequence(CurrentPlayer).myTypeOfPlayer = Init.ComputerOpponent Then

                Select Case PlayerSequence(CurrentPlayer).myColor

                    Case "Red"

                        AnalyseRedmoves()

                    Case "Purple"

                        AnalysePurpleMoves()

                End Select

                ' With no forward move and no piece on the board, no backward search is made and
                ' the turn passes.
                If PossibleMoves Is Nothing And Not PlayerIsOnBoard() Then

                    txt = PlayerSequence(CurrentPlayer).myAlias & " has no possible moves. Turn goes to next player."
                    Log(txt)
                    SwapPlayers()
                    Exit Sub
                    'automatisch door

                End If

                If PossibleMoves Is Nothing And PlayerIsOnBoard() Then

                    ' Backward moves are searched only when forward ones are missing and a piece
                    ' is on the board.
                    GetPossibleBackWardsMoves()

                    If PossibleBackWardsMoves Is Nothing Then

                        txt = PlayerSequence(CurrentPlayer).myAlias & " has no possible moves. Turn goes to next player."
                        Log(txt)

                        SwapPlayers()

                        Exit Sub
                        'automatisch door
                    Else

                        txt = PlayerSequence(CurrentPlayer).myAlias & " cannot move forwards and must move a piece backwards."
                        Log(txt)

                        MovingForWards = False

                        ' MovingForWards was cleared just before, so when DoBoardDragDrop meets an
                        ' occupied target it swaps places instead of striking.
                        MoveIndex = 0
                        Dim pb_source As PictureBox = PossibleBackWardsMoves(MoveIndex).Source
                        Dim pb_sender As PictureBox = PossibleBackWardsMoves(MoveIndex).Destination

                        ' The destination is also passed as sender and e is Nothing;
                        ' DoBoardDragDrop reads neither.
                        DoBoardDragDrop(pb_sender, Nothing, pb_source, pb_sender)

                    End If
                Else
                    ' Computer forward case: index 0 of PossibleMoves goes through the same drop
                    ' handler as a human move.
                    MoveIndex = 0
                    Dim pb_source As PictureBox = PossibleMoves(MoveIndex).Source
                    Dim pb_sender As PictureBox = PossibleMoves(MoveIndex).Destination
                    DoBoardDragDrop(pb_sender, Nothing, pb_source, pb_sender)

                End If


            Else

                If PossibleMoves Is Nothing And Not PlayerIsOnBoard() Then
                    'see automatisch door

                    txt = PlayerSequence(CurrentPlayer).myAlias & " has no possible moves. Turn goes to next player."
                    Log(txt)
                    SwapPlayers()
                    Exit Sub

                End If

                If PossibleMoves Is Nothing And PlayerIsOnBoard() Then
                    'see automatisch door

                    GetPossibleBackWardsMoves()

                    If PossibleBackWardsMoves Is Nothing Then
                        'geen bewegingen mogelijk

                        txt = PlayerSequence(CurrentPlayer).myAlias & " has no possible moves. Turn goes to next player."
                        Log(txt)

                        SwapPlayers()
                        Exit Sub

                    Else

                        ' The human must drag the backward move; clearing MovingForWards makes a
                        ' later drop on an occupied cell swap places.
                        MsgBox(PlayerSequence(CurrentPlayer).myAlias & " cannot move forwards and must move a piece backwards.",
                               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "No Forward Move Possible:")
                        Info(PlayerSequence(CurrentPlayer).myAlias & " you cannot move forwards and must move a piece backwards.")
                        MainFrm.moves.Enabled = True
                        MainFrm.moves.Image = graphics.moves_enabled.Image
                        MovingForWards = False

                    End If ' PossibleBackWardsMoves Is Nothing Then

                Else
                    ' Score holds the value of this throw.
                    Info(PlayerSequence(CurrentPlayer).myAlias & " your score is " & Score & ", select your move.")
                End If

            End If

        Catch ex As Exception
            If Debugrun Then WriteLog("------ERROR DUMP------")
            If Debugrun Then WriteLog("[ProcessThisTurn] Error")
            If Debugrun Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun Then WriteLog(ex.Message)
            If Debugrun Then WriteLog(ex.StackTrace)
            If Debugrun Then WriteLog("----------------------")
            MsgBox("[ProcessThisTurn] Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks whether piece PawnInx on Pb_source can move forward by Score. Through ByRef it
    ''' returns the target number in BestemmingNummer, the target cell in Pb and whether the move
    ''' strikes in Kills. Cells 1 to 5 and 18 to 23 are per-colour cells with prefix p or r, 6 to 17
    ''' are shared c cells, and a home cell counts as 0. The result is set in Finally, so a caught
    ''' exception yields False.
    ''' </summary>
    Public Function ValidateMoveForward(ByVal PawnInx As Integer, ByRef Pb_source As PictureBox, ByRef BestemmingNummer As Integer, ByRef Pb As PictureBox, ByRef Kills As Boolean) As Boolean
        Dim valid As Boolean = True
        Dim CurScore As Integer = Score
        Dim HuidigeNummer As Integer = 0
        Dim OpponentInx As Integer = -1
        Dim prefix As String = ""

        Try

            ' The prefix picks the mover's own row for cells 1 to 5 and 18 to 23.
            Select Case PlayerSequence(CurrentPlayer).myColor
                Case "Red"
                    prefix = "r"
                Case "Purple"
                    prefix = "p"
            End Select

            Kills = False

            ' Home cells count as position 0; any other name has its p, r and c letters removed
            ' and the rest converted to a number, e.g. c12 gives 12 and r3 gives 3.
            If InStr(Pb_source.Name, "home") Then
                HuidigeNummer = 0
            Else
                HuidigeNummer = Replace(Replace(Replace(Pb_source.Name, "p", ""), "r", ""), "c", "")
            End If


            ' Example: a piece on p3 with Score 4 targets 7, shared cell c7; from home with Score
            ' 4 it targets p4.
            BestemmingNummer = HuidigeNummer + CurScore
            If Debugrun Then WriteLog("[ValidateMoveForward] huidignummer=" & HuidigeNummer & " en bestemmingnummer=" & BestemmingNummer)

            ' There is no cell past 23, so an overshoot is refused; landing exactly on 23 is
            ' allowed.
            If BestemmingNummer > 23 Then
                valid = False
                If Debugrun Then WriteLog("[ValidateMoveForward] > 23 dus exit")
            Else

                ' Cells up to 5 and from 18 upward belong to the mover's colour; the cells in
                ' between are shared.
                If BestemmingNummer <= 5 Then
                    Pb = TryCast(MainFrm.Controls(prefix & BestemmingNummer.ToString), PictureBox)
                    If Debugrun And Pb Is Nothing Then
                        If Debugrun Then WriteLog("[ValidateMoveForward] <5 maar het pb is niet gevonden")
                    Else
                        If Debugrun Then WriteLog("[ValidateMoveForward] <5 pb_name= " & Pb.Name)
                    End If
                ElseIf BestemmingNummer >= 18 And BestemmingNummer <= 23 Then
                    Pb = TryCast(MainFrm.Controls(prefix & BestemmingNummer.ToString), PictureBox)
                Else
                    Pb = TryCast(MainFrm.Controls("c" & BestemmingNummer.ToString), PictureBox)
                    If Debugrun And Pb Is Nothing Then
                        If Debugrun Then WriteLog("[ValidateMoveForward] >5 maar het pb is niet gevonden")
                    Else
                        If Debugrun Then WriteLog("[ValidateMoveForward] >5 pb_name= " & Pb.Name)
                    End If
                End If

                ' An empty cell above 18 is open only to a piece that has set
                ' EnteredTheHouseOfHappiness. E.g. from c17 with Score 3 the empty cell 20 is
                ' refused for a piece without the flag.
                If Pb.Tag = "" And BestemmingNummer > 18 And Not Pawns(PawnInx).EnteredTheHouseOfHappiness Then
                    If Debugrun Then WriteLog("[ValidateMoveForward] > not been in happiness dus exit")
                    valid = False
                ElseIf Pb.Tag = "" Then
                    ' Any other empty cell is valid, and Pb is resolved again by the same range
                    ' split.
                    If BestemmingNummer >= 18 Or (BestemmingNummer >= 1 And BestemmingNummer <= 5) Then
                        Pb = TryCast(MainFrm.Controls(prefix & BestemmingNummer.ToString), PictureBox)
                        If Debugrun And Pb Is Nothing Then
                            If Debugrun Then WriteLog("[ValidateMoveForward] Tag is leeg op buitenrij, maar het pb is niet gevonden")
                        Else
                            If Debugrun Then WriteLog("[ValidateMoveForward] Tag is leeg op buitenrij, pb_name= " & Pb.Name)
                        End If
                    Else
                        Pb = TryCast(MainFrm.Controls("c" & BestemmingNummer.ToString), PictureBox)
                        If Debugrun And Pb Is Nothing Then
                            If Debugrun Then WriteLog("[ValidateMoveForward] Tag is leeg op binenrij, maar het pb is niet gevonden")
                        Else
                            If Debugrun Then WriteLog("[ValidateMoveForward] Tag is leeg op binnenrij, pb_name= " & Pb.Name)
                        End If
                    End If


                Else
                    ' On an occupied cell, a piece of the mover's colour blocks the move, an
                    ' opponent on a rosette is safe, and any other opponent can be struck.
                    OpponentInx = GetPawnInx(Pb)
                    If Pawns(OpponentInx).MyColor = PlayerSequence(CurrentPlayer).myColor Then
                        If Debugrun Then WriteLog("[ValidateMoveForward] bezet door eigen pion dus exit")
                        valid = False
                    Else
                        Select Case Pb.Name
                            Case MainFrm.p5.Name, MainFrm.r5.Name, MainFrm.c9.Name, MainFrm.c13.Name, MainFrm.c17.Name
                                If Debugrun Then WriteLog("[ValidateMoveForward] vijand onaanraakbaar op veilige plek")
                                valid = False

                            Case Else

                                ' Pb becomes the opponent's MyCurrentLocation, which GetPawnInx
                                ' has just matched to this cell by name.
                                Kills = True

                                'opponent kan geslagen worden
                                Pb = Pawns(OpponentInx).MyCurrentLocation
                                If Debugrun And Pb Is Nothing Then
                                    If Debugrun Then WriteLog("[ValidateMoveForward] vijand kan worden geslagen maar het pb is niet gevonden")
                                Else
                                    If Debugrun Then WriteLog("[ValidateMoveForward] vijand kan worden geslagen op " & Pb.Name)
                                End If

                        End Select


                    End If

                End If

            End If

            If Debugrun And Pb Is Nothing And valid Then
                If Debugrun Then WriteLog("[ValidateMoveForward] move is valid maar het pb is niet gevonden")
            End If

        Catch ex As Exception
            If Debugrun Then WriteLog("------ERROR DUMP------")
            If Debugrun Then WriteLog("[ValidateMoveForward] Error")
            If Debugrun Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun Then WriteLog(ex.Message)
            If Debugrun Then WriteLog(ex.StackTrace)
            If Debugrun Then WriteLog("----------------------")
            MsgBox("[ValidateMoveForward Error: " & ex.Message)
            valid = False
        Finally

            ' Assigned in Finally, so the function returns False after a caught exception and the
            ' computed value otherwise.
            ValidateMoveForward = valid

        End Try

    End Function 'ValidateMoveForward

    ''' <summary>
    ''' Checks a backward move of Score for piece PawnInx on Pb_source, returning the target number
    ''' and cell through ByRef with the same name-to-number mapping as ValidateMoveForward. Pieces
    ''' on 20, 21 or 22 cannot go back, and the target must be cell 1 or higher. An occupied target
    ''' is refused when its piece is of the mover's colour, sits on a rosette, or the mover stands
    ''' on 18. An opponent elsewhere is a legal target; DoBoardDragDrop swaps the two pieces rather
    ''' than striking.
    ''' </summary>
    Public Function ValidateMoveBackWards(ByVal PawnInx As Integer, ByRef Pb_source As PictureBox, ByRef BestemmingNummer As Integer, ByRef Pb As PictureBox) As Boolean
        Dim valid As Boolean = True
        Dim CurScore As Integer = Score
        Dim HuidigeNummer As Integer = 0
        Dim OpponentInx As Integer = -1
        Dim prefix As String = ""

        Try

            If Debugrun Then WriteLog("[ValidateMoveBackwards] start, PawnInx=" & PawnInx & " en Pb_source=" & Pb_source.Name & ",tag=" & Pb_source.Tag)

            Select Case PlayerSequence(CurrentPlayer).myColor

                Case "Red"
                    prefix = "r"
                Case "Purple"
                    prefix = "p"

            End Select

            If InStr(Pb_source.Name, "home") Then
                HuidigeNummer = 0
            Else
                HuidigeNummer = Replace(Replace(Replace(Pb_source.Name, "p", ""), "r", ""), "c", "")
            End If

            ' Cells 20 to 22 are locked against backward moves; this check does not exclude 18, 19
            ' or 23.
            If HuidigeNummer = 20 Or HuidigeNummer = 21 Or HuidigeNummer = 22 Then

                valid = False

            Else

                ' Example: from c10 with Score 3 the target is 7, shared cell c7; from p2 with
                ' Score 3 it is -1 and is refused below.
                BestemmingNummer = HuidigeNummer - CurScore

                If Debugrun Then WriteLog("[ValidateMoveBackwards] prefix=" & prefix & " en Huidignummer=" & HuidigeNummer & " Bestemming=" & BestemmingNummer)

                ' A backward move ends on cell 1 at the lowest.
                If BestemmingNummer < 1 Then
                    valid = False
                Else

                    If BestemmingNummer <= 5 Then
                        Pb = TryCast(MainFrm.Controls(prefix & BestemmingNummer.ToString), PictureBox)
                    ElseIf BestemmingNummer >= 18 And BestemmingNummer <= 23 Then
                        Pb = TryCast(MainFrm.Controls(prefix & BestemmingNummer.ToString), PictureBox)
                    Else
                        Pb = TryCast(MainFrm.Controls("c" & BestemmingNummer.ToString), PictureBox)
                    End If


                    If Pb.Tag = "" Then
                        If BestemmingNummer >= 18 Or (BestemmingNummer >= 1 And BestemmingNummer <= 5) Then
                            Pb = TryCast(MainFrm.Controls(prefix & BestemmingNummer.ToString), PictureBox)
                        Else
                            Pb = TryCast(MainFrm.Controls("c" & BestemmingNummer.ToString), PictureBox)
                        End If


                    Else
                        OpponentInx = GetPawnInx(Pb)
                        If Pawns(OpponentInx).MyColor = PlayerSequence(CurrentPlayer).myColor Then
                            valid = False

                        Else
                            Select Case Pb.Name
                                Case MainFrm.p5.Name, MainFrm.r5.Name, MainFrm.c9.Name, MainFrm.c13.Name, MainFrm.c17.Name
                                    'vijand onaanraakbaar op veilige plek
                                    valid = False
                                Case Else

                                    ' A piece on 18 may still step back onto an empty cell, but
                                    ' not onto an opponent.
                                    If HuidigeNummer = 18 Then
                                        valid = False
                                    Else

                                        Pb = Pawns(OpponentInx).MyCurrentLocation

                                    End If

                            End Select

                        End If

                    End If

                End If

            End If


        Catch ex As Exception
            If Debugrun Then WriteLog("------ERROR DUMP------")
            If Debugrun Then WriteLog("[ValidateMoveBackWards] Error")
            If Debugrun Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun Then WriteLog(ex.Message)
            If Debugrun Then WriteLog(ex.StackTrace)
            If Debugrun Then WriteLog("----------------------")
            MsgBox("[ValidateMoveBackWards] Error: " & ex.Message)
            valid = False

        Finally

            ' Same Finally pattern as ValidateMoveForward: False after any caught exception.
            ValidateMoveBackWards = valid

        End Try

    End Function 'ValidateMoveBackWards

    ''' <summary>
    ''' Sends the piece on the control named Veld to its base location with an animation, then
    ''' blanks the struck cell's Image and Tag. It does not set the base cell's Tag; DoBoardDragDrop
    ''' does that after the call. If Veld holds no piece, it shows a warning and moves nothing, and
    ''' Tekst is not read.
    ''' </summary>
    Public Sub StrikePawn(ByRef Veld As String, Optional Tekst As String = "")

        Dim pb_striker As PictureBox
        Dim pb_backhome As PictureBox

        Try

            ' MainFrm.Controls is searched by name, so Veld must name a control held directly by
            ' the form.
            pb_striker = TryCast(MainFrm.Controls(Veld), PictureBox)
            Dim PlayerInxToStrike As Integer = GetPawnInx(pb_striker)

            If PlayerInxToStrike = -1 Then
                MsgBox("Sub StrikePawn asked to strike empty field " & Veld & ". Cannot comply, exiting sub.",
                       MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            pb_backhome = Pawns(PlayerInxToStrike).MyBaseLocation

            Dim txt As String = Pawns(PlayerInxToStrike).MyColor & " piece in destination is send off board."
            Log(txt)
            Application.DoEvents()

            MoveFromA2B(pb_striker, pb_backhome)
            pb_striker.Image = Nothing
            pb_striker.Tag = ""

            Pawns(PlayerInxToStrike).MyCurrentLocation = Pawns(PlayerInxToStrike).MyBaseLocation

        Catch ex As Exception
            If Debugrun Then WriteLog("------ERROR DUMP------")
            If Debugrun Then WriteLog("[StrikePawn] Error")
            If Debugrun Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun Then WriteLog(ex.Message)
            If Debugrun Then WriteLog(ex.StackTrace)
            If Debugrun Then WriteLog("----------------------")
            MsgBox("[StrikePawn] Error: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Animates a piece image from Bron to Bestemming with the floating MainFrm.pb_temp, then shows
    ''' the image on Bestemming. Bron loses its Image, tooltip and Tag, but Bestemming's Tag is left
    ''' alone, so every caller must set the occupancy Tag and MyCurrentLocation itself. Same-row
    ''' moves step 4 pixels with a 5 ms pause; other moves step 10 pixels in y with a 50 ms pause
    ''' while x follows the slope.
    ''' </summary>
    Public Sub MoveFromA2B(ByRef Bron As PictureBox, ByRef Bestemming As PictureBox)

        Try
            'temp picture tonen
            MainFrm.pb_temp.Image = Bron.Image
            ' With pb_temp on the form, the cells' Location values are used directly as its
            ' coordinates.
            MainFrm.pb_temp.Parent = MainFrm
            MainFrm.pb_temp.Location = Bron.Location
            Application.DoEvents()

            MainFrm.pb_temp.Visible = True

            Dim Slope As Single
            Dim dx As Long
            Dim x As Single
            Dim y As Single


            Dim Speed As Integer = 5 '5
            Dim pauze As Integer = 50 '50
            Const Pixels As Long = 10

            Const lnSpeedAdapt As Integer = 4

            MainFrm.pb_temp.BringToFront()
            Bron.Image = Nothing
            MainFrm.ToolTip.SetToolTip(Bron, "")
            Bron.Tag = ""

            Dim x1 As Long = MainFrm.pb_temp.Location.X
            Dim y1 As Long = MainFrm.pb_temp.Location.Y
            Dim x2 As Long = Bestemming.Location.X
            Dim y2 As Long = Bestemming.Location.Y

            ' Same row: only x changes, 4 pixels per step toward the target, and Left is snapped
            ' afterwards because the last step may not land on the target exactly.
            If y1 = y2 Then
                'we gaan alleen naar rechts of links
                Slope = 1
                If x2 > x1 Then
                    dx = lnSpeedAdapt
                Else
                    dx = lnSpeedAdapt * -1
                End If

                y = y1
                For x = x1 To x2 Step dx * Slope

                    MainFrm.pb_temp.Location = New Point(x, y)
                    Application.DoEvents()
                    Threading.Thread.Sleep(Speed)
                    MainFrm.pb_temp.BringToFront()

                Next

                MainFrm.pb_temp.Left = Bestemming.Left
            Else


                If y2 > y1 Then
                    dx = Pixels
                Else
                    dx = Pixels * -1
                End If

                ' Slope is x pixels per y pixel. E.g. from (100,50) to (160,110) it is 60/60 = 1,
                ' y runs 50, 60 … 110 and x grows by 10 before each frame, ending at 170 before
                ' the snap below.
                Slope = (x2 - x1) / System.Math.Abs(y1 - y2)

                x = x1
                For y = y1 To y2 Step dx

                    x = x + (Slope * System.Math.Abs(dx))
                    MainFrm.pb_temp.Location = New Point(x, y)
                    Application.DoEvents()
                    Threading.Thread.Sleep(pauze)
                    MainFrm.pb_temp.BringToFront()
                Next

                ' Snaps to the exact destination, since the stepped y and the pre-incremented x
                ' can end off target.
                MainFrm.pb_temp.Left = Bestemming.Left
                MainFrm.pb_temp.Top = Bestemming.Top

            End If

            MainFrm.pb_temp.BringToFront()
            Bestemming.BringToFront()
            ' The image reaches the destination only after the animation; pb_temp is then hidden
            ' and parked at the origin for the next move.
            Bestemming.Image = MainFrm.pb_temp.Image
            MainFrm.pb_temp.Visible = False
            MainFrm.pb_temp.Location = New Point(0, 0)

        Catch ex As Exception
            If Debugrun Then WriteLog("------ERROR DUMP------")
            If Debugrun Then WriteLog("[MoveFromA2B] Error")
            If Debugrun Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun Then WriteLog(ex.Message)
            If Debugrun Then WriteLog(ex.StackTrace)
            If Debugrun Then WriteLog("----------------------")
            MsgBox("[MoveFromA2B] Error: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the line number of the frame where ex was thrown; StackTrace reports 0 when no line
    ''' information is available.
    ''' </summary>
    Public Function GetErrorLineNumber(ByRef ex As Exception) As String

        Dim trace = New StackTrace(ex, True)
        GetErrorLineNumber = "Error at Line: " & trace.GetFrame(0).GetFileLineNumber().ToString()

    End Function

    ''' <summary>
    ''' Returns the index of the first piece in Pawns whose MyCurrentLocation has the same Name as
    ''' pb, or -1 when none does. It never reads pb.Tag, so the move code must keep Tag and
    ''' MyCurrentLocation in step.
    ''' </summary>
    Public Function GetPawnInx(ByVal pb As PictureBox) As Integer

        Dim rv As Integer = -1

        If Debugrun Then WriteLog("[GetPawnInx] pb= " & pb.Name)

        For t = 0 To Pawns.Length - 1
            If Pawns(t).MyCurrentLocation.Name = pb.Name Then
                rv = t
                Exit For
            End If
        Next

        Return rv

    End Function

    ''' <summary>
    ''' Turns AllowDrop off on each PictureBox held directly by MainFrm whose name begins with p, r
    ''' or c. This covers the board cells and also any other such picture box on the form.
    ''' </summary>
    Public Sub DisAllowDropInALL()
        ' schakel alle AllowDrop uit
        'is voornamelijk nodig voor knop ga naar opties

        For Each v In MainFrm.Controls.OfType(Of PictureBox)()
            ' InStr returns the 1-based position of the first letter within "prc", and any nonzero
            ' result counts as True.
            If InStr("prc", Left(v.Name, 1)) Then

                v.AllowDrop = False

            End If

        Next

    End Sub

    Public Sub Info(ByVal Txt As String)

        MainFrm.txt_info.Text = Txt

    End Sub

    ''' <summary>
    ''' Writes to the status-strip item keyed "status" and lets the form repaint right away.
    ''' </summary>
    Public Sub Bericht(Txt As String)
        MainFrm.lbl_status.Items.Item("status").Text = Txt
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Inserts at index 0 so the newest entry is shown at the top of the on-screen log.
    ''' </summary>
    Public Sub Log(ByRef Txt As String)
        MainFrm.lst_log.Items.Insert(0, Txt)
    End Sub

    ''' <summary>
    ''' Appends one line to DebugLogFile, creating LogDir first if it is missing. The Using block
    ''' closes the file after each message, and an I/O error is shown in a message box instead of
    ''' being raised.
    ''' </summary>
    Public Sub WriteLog(Msg As String)

        Try

            'hier wordt bekeken of bestandsmap al bestaat op de harde schijf 
            'zo nee wordt deze aangemaakt 
            If Not System.IO.Directory.Exists(LogDir) Then
                System.IO.Directory.CreateDirectory(LogDir)
            End If

            'toevoegen van berichten aan het bestand
            Using sw As IO.StreamWriter = IO.File.AppendText(DebugLogFile)
                sw.Write(Msg & ControlChars.CrLf)
                sw.Flush()
                'schrijft de inhoud
            End Using

        Catch ex As Exception
            MsgBox("[WriteLog] error: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns MyString shortened to fit Width pixels in Font. How it is shortened, such as with an
    ''' ellipsis, depends on the FormatFlags passed in.
    ''' </summary>
    Public Function CompactString(MyString As String, Width As Integer, Font As Drawing.Font, FormatFlags As TextFormatFlags) As String

        ' With TextFormatFlags.ModifyString, MeasureText writes the shortened text back into the
        ' string it receives, so it is given a copy and the caller's string is left intact.
        Dim NewString As String = String.Copy(MyString)

        Dim NewWidth As Size = TextRenderer.MeasureText(NewString, Font, New Drawing.Size(Width, 0), FormatFlags Or TextFormatFlags.ModifyString)

        Return NewString

    End Function


End Module
