' Holds the shared state of a two-player board game, with Red and Purple sides of seven pawns
' each, in module-level fields, along with the routines that start a game, list legal moves and
' animate a shot. Board cells are PictureBox controls on MainFrm. A pawn's position is the control
' it sits on, and a cell's number is read from that control's name. SetUpNewgame calls ResetBoard,
' which blanks the board and calls InitPawns to put every pawn on its home cell; player 0 then
' gets the dice. GetPossibleMoves and GetPossibleBackWardsMoves read CurrentPlayer and Score, ask
' the validation routines about each pawn, and fill PossibleMoves or PossibleBackWardsMoves while
' marking pawns through CanMove and Destination.
Imports System.Data.SQLite
Module Init
    ''' <summary>
    ''' One pawn's state. Positions are the cell controls themselves, so two pawns share a cell
    ''' exactly when their location fields point to the same PictureBox. Destination holds the
    ''' target cell found by the move search, and Nothing when no move was found for this pawn.
    ''' </summary>
    Structure PawnRecord
        Dim MyCurrentLocation As PictureBox
        Dim MyBaseLocation As PictureBox
        Dim MyFinishLocation As PictureBox
        Dim MyColor As String
        Dim CanMove As Boolean
        Dim Destination As PictureBox
        Dim EnteredTheHouseOfHappiness As Boolean
        Dim Finished As Boolean
    End Structure


    ''' <summary>
    ''' Fourteen pawns, where InitPawns makes indices 0 to 6 red and 7 to 13 purple. The move search
    ''' finds a player's pawns by MyColor, not by index range. SimPawns has the same shape.
    ''' </summary>
    Public Pawns(13) As PawnRecord
    Public SimPawns(13) As PawnRecord
    ''' <summary>
    ''' Index into PlayerSequence, so it is 0 or 1. The move search reads the current colour through
    ''' it.
    ''' </summary>
    Public CurrentPlayer As Integer = 0

    Structure PlayerSequenceRecord
        Dim myAlias As String
        Dim myTypeOfPlayer As String
        Dim myColor As String
        Dim XtraTurnAllowed As Boolean
    End Structure
    Public Const ComputerOpponent As String = "Computer Opponent"
    Public Const HumanOpponent As String = "Human Opponent"
    ''' <summary>
    ''' Two seats: index 0 is red and index 1 is purple, as set in InitPlayers.
    ''' </summary>
    Public PlayerSequence(1) As PlayerSequenceRecord
    Public GameStage As String = "Idle"
    ' Idle, Running, Debugging, etc
    Public CancelWasPressed As Boolean = False
    Public DiceClickBeingProcessed As Boolean = False

    Public Debugrun As Boolean = False
    Public MouseIsDown As Boolean = False

    Public Waiting4Selection As Boolean = False
    Public Waiting4Dice As Boolean = False

    Public LogDir As String = ""
    Public DebugLogFile As String = ""

    Structure SavegamesRecord
        Dim ID As Integer
        Dim GAMESTAGE As String
        Dim CURRENT_PLAYER As Integer
        Dim TXT_INFO As String
        Dim DESCRIPTION As String
        Dim Score As Integer
        Dim SpinnerState As Boolean
    End Structure
    Public SaveGameArray(0) As SavegamesRecord


    ' Movement
    Structure PossibleMovesRecord
        Dim Source As PictureBox
        Dim SourceDescription As String
        Dim Destination As PictureBox
        Dim DestinationDescription As String
        Dim MakesAKill As Boolean
        Dim NumberOfMoves As Integer
        ''' <summary>
        ''' Both search routines in this module always store 0 here.
        ''' </summary>
        Dim Profit As Integer
    End Structure

    ''' <summary>
    ''' Each array is Nothing when no move was found. Otherwise it is packed from index 0 with no
    ''' gaps, one entry per movable pawn.
    ''' </summary>
    Public PossibleMoves() As PossibleMovesRecord
    Public PossibleBackWardsMoves() As PossibleMovesRecord
    Public SimulatedMove() As SimulatedMoveRecord
    Public MoveIndex As Integer = -1
    Public MovingForWards As Boolean = True ' Et False Backwards
    Structure SimulatedMoveRecord
        Dim OriginalLocation As PictureBox
        Dim OriginalDestination As PictureBox
        Dim PawnInx As Integer
        Dim SimulateHit As Boolean
        Dim VictimLocation As PictureBox
        Dim VictimBase As PictureBox
        Dim VictimInx As Integer
    End Structure

    ' Connection to SQLite
    Public Connect As New SQLiteConnection("Data Source=Senet-Ur.db;version=3;")

    Public PurpleValue As Integer = 0
    Public RedValue As Integer = 0
    ''' <summary>
    ''' Both search routines copy this value into NumberOfMoves of every move record.
    ''' </summary>
    Public Score As Integer = 1
    ' Also used as the number of moves


    Public UserBreaksOffGame As Boolean = False

    ''' <summary>
    ''' Both seats start as human opponents with no extra turn. The alias is the text SetUpNewgame
    ''' puts in its prompt.
    ''' </summary>
    Sub InitPlayers()
        PlayerSequence(0).myAlias = "Player Red"
        PlayerSequence(0).myTypeOfPlayer = Init.HumanOpponent
        PlayerSequence(0).myColor = "Red"
        PlayerSequence(0).XtraTurnAllowed = False
        PlayerSequence(1).myAlias = "Player Purple"
        PlayerSequence(1).myTypeOfPlayer = Init.HumanOpponent
        PlayerSequence(1).myColor = "Purple"
        PlayerSequence(1).XtraTurnAllowed = False
    End Sub
    ''' <summary>
    ''' A fresh pawn has its base and current location on the same home cell, which counts as off
    ''' board in Cell2Verbose. Red finish cells are z1 to z7 and purple finish cells are x1 to x7,
    ''' one per pawn. ResetBoard blanks every cell Tag before calling this, so the home tags at the
    ''' end are set again here.
    ''' </summary>
    Sub InitPawns()

        Dim I As Integer = 0

        Pawns(0).MyBaseLocation = MainFrm.red_home1
        Pawns(1).MyBaseLocation = MainFrm.red_home2
        Pawns(2).MyBaseLocation = MainFrm.red_home3
        Pawns(3).MyBaseLocation = MainFrm.red_home4
        Pawns(4).MyBaseLocation = MainFrm.red_home5
        Pawns(5).MyBaseLocation = MainFrm.red_home6
        Pawns(6).MyBaseLocation = MainFrm.red_home7

        Pawns(0).MyCurrentLocation = MainFrm.red_home1
        Pawns(1).MyCurrentLocation = MainFrm.red_home2
        Pawns(2).MyCurrentLocation = MainFrm.red_home3
        Pawns(3).MyCurrentLocation = MainFrm.red_home4
        Pawns(4).MyCurrentLocation = MainFrm.red_home5
        Pawns(5).MyCurrentLocation = MainFrm.red_home6
        Pawns(6).MyCurrentLocation = MainFrm.red_home7

        Pawns(0).MyFinishLocation = MainFrm.z1
        Pawns(1).MyFinishLocation = MainFrm.z2
        Pawns(2).MyFinishLocation = MainFrm.z3
        Pawns(3).MyFinishLocation = MainFrm.z4
        Pawns(4).MyFinishLocation = MainFrm.z5
        Pawns(5).MyFinishLocation = MainFrm.z6
        Pawns(6).MyFinishLocation = MainFrm.z7

        ' CanMove starts True for every pawn before any dice are cast. The move searches narrow it
        ' down later.
        For I = 0 To 6
            Pawns(I).MyColor = "Red"
            Pawns(I).CanMove = True
            Pawns(I).EnteredTheHouseOfHappiness = False
            Pawns(I).Destination = Nothing
            Pawns(I).Finished = False
        Next

        For I = 7 To 13
            Pawns(I).MyColor = "Purple"
            Pawns(I).CanMove = True
            Pawns(I).EnteredTheHouseOfHappiness = False
            Pawns(I).Destination = Nothing
            Pawns(I).Finished = False
        Next
        Pawns(7).MyBaseLocation = MainFrm.purple_home1
        Pawns(8).MyBaseLocation = MainFrm.purple_home2
        Pawns(9).MyBaseLocation = MainFrm.purple_home3
        Pawns(10).MyBaseLocation = MainFrm.purple_home4
        Pawns(11).MyBaseLocation = MainFrm.purple_home5
        Pawns(12).MyBaseLocation = MainFrm.purple_home6
        Pawns(13).MyBaseLocation = MainFrm.purple_home7

        Pawns(7).MyCurrentLocation = MainFrm.purple_home1
        Pawns(8).MyCurrentLocation = MainFrm.purple_home2
        Pawns(9).MyCurrentLocation = MainFrm.purple_home3
        Pawns(10).MyCurrentLocation = MainFrm.purple_home4
        Pawns(11).MyCurrentLocation = MainFrm.purple_home5
        Pawns(12).MyCurrentLocation = MainFrm.purple_home6
        Pawns(13).MyCurrentLocation = MainFrm.purple_home7

        Pawns(7).MyFinishLocation = MainFrm.x1
        Pawns(8).MyFinishLocation = MainFrm.x2
        Pawns(9).MyFinishLocation = MainFrm.x3
        Pawns(10).MyFinishLocation = MainFrm.x4
        Pawns(11).MyFinishLocation = MainFrm.x5
        Pawns(12).MyFinishLocation = MainFrm.x6
        Pawns(13).MyFinishLocation = MainFrm.x7

        ' The tags repeat the control names, because ResetBoard cleared them just before.
        MainFrm.red_home1.Tag = "red_home1"
        MainFrm.red_home2.Tag = "red_home2"
        MainFrm.red_home3.Tag = "red_home3"
        MainFrm.red_home4.Tag = "red_home4"
        MainFrm.red_home5.Tag = "red_home5"
        MainFrm.red_home6.Tag = "red_home6"
        MainFrm.red_home7.Tag = "red_home7"

        MainFrm.purple_home1.Tag = "purple_home1"
        MainFrm.purple_home2.Tag = "purple_home2"
        MainFrm.purple_home3.Tag = "purple_home3"
        MainFrm.purple_home4.Tag = "purple_home4"
        MainFrm.purple_home5.Tag = "purple_home5"
        MainFrm.purple_home6.Tag = "purple_home6"
        MainFrm.purple_home7.Tag = "purple_home7"
    End Sub

    ''' <summary>
    ''' Drops the first letter of the control name, the colour prefix, and reads the rest as the
    ''' cell number. Any name containing "home" counts as cell 0. For example, "p9" becomes 9,
    ''' giving "Safeplace Rosette (9)", and "r14" becomes 14, which matches no listed case and gives
    ''' "War-Zone (14)". Replace removes every occurrence of that first letter. A remainder that is
    ''' not numeric makes CInt throw.
    ''' </summary>
    Function Cell2Verbose(ByRef Pb As Windows.Forms.PictureBox) As String
        Dim PbName As String = Pb.Name
        Dim PbColor As String = Left(Pb.Name, 1)
        Dim CellNr As String = ""
        If InStr(Pb.Name, "home") = 0 Then
            CellNr = CInt(Replace(Pb.Name, PbColor, ""))
        Else
            CellNr = 0
        End If
        ' Cells 6 to 8, 10 to 12, 14 to 16, and any number above 23 fall through to Case Else.
        Select Case CellNr
            Case 0
                PbName = "Available off board"

            Case 1
                PbName = "House of Rebirth (1)"

            Case 2, 3, 4
                PbName = "Entry-row (" & CellNr & ")"

            Case 5, 9, 13, 17
                PbName = "Safeplace Rosette (" & CellNr & ")"

            Case 18
                PbName = "House of Happiness (18)"

            Case 19
                PbName = "House of Water (19)"

            Case 20
                PbName = "House of 3 Truths (20)"

            Case 21
                PbName = "House of 2 Truths (21)"

            Case 22
                PbName = "House of One Truth (22)"

            Case 23
                PbName = "Bear off to Finish (23)"

            Case Else
                PbName = "War-Zone (" & CellNr & ")"

        End Select

        Return PbName
    End Function

    ''' <summary>
    ''' Rebuilds the forward move list for the current colour. Each unfinished pawn of that colour
    ''' is first marked unmovable, then re-marked with its target when ValidateMoveForward accepts
    ''' it. Each accepted pawn adds one record with readable descriptions, the dice score and the
    ''' kill flag.
    ''' </summary>
    Sub GetPossibleMoves()

        ' For each of my pawns I have to check if they can move
        Dim Cnt As Integer = 0
        Dim Inx As Integer = 0
        Dim CurPlyr As String = PlayerSequence(CurrentPlayer).myColor
        Dim OriginalDest As PictureBox = Nothing
        Dim DestinationNumber As Integer = 0
        Dim KillPossible As Boolean = False
        ' Both lists are dropped here, so a backward search done earlier does not survive a
        ' forward search.
        If PossibleMoves IsNot Nothing Then
            PossibleMoves = Nothing
            Erase PossibleMoves
        End If

        If PossibleBackWardsMoves IsNot Nothing Then
            PossibleBackWardsMoves = Nothing
            Erase PossibleBackWardsMoves
        End If

        For Inx = 0 To Pawns.Length - 1
            ' Pawns of the other colour keep their CanMove and Destination as they were, and
            ' finished pawns are skipped.
            If Pawns(Inx).MyColor = CurPlyr And Pawns(Inx).Finished = False Then
                Pawns(Inx).CanMove = False
                Pawns(Inx).Destination = Nothing
                ' The target cell and the kill flag come back through OriginalDest and
                ' KillPossible, and they are read only after the call returns True.
                If ValidateMoveForward(Inx, Pawns(Inx).MyCurrentLocation, DestinationNumber, OriginalDest, KillPossible) = True Then
                    ' Cnt stays 0 for the first move found and grows by one for each further move,
                    ' so it is always the index of the last entry. For example, three movable
                    ' pawns fill indices 0, 1 and 2.
                    If PossibleMoves Is Nothing Then
                        ReDim PossibleMoves(Cnt)
                    Else
                        Cnt += 1
                        ReDim Preserve PossibleMoves(Cnt)
                    End If

                    ' Cell 23 is the bear-off cell, as Cell2Verbose names it. Its control gets the
                    ' pb_off image when a pawn can reach it.
                    If OriginalDest.Name = "r23" Or OriginalDest.Name = "p23" Then
                        OriginalDest.Image = graphics.pb_off.Image
                    End If
                    Pawns(Inx).CanMove = True
                    Pawns(Inx).Destination = OriginalDest
                    PossibleMoves(Cnt).Source = Pawns(Inx).MyCurrentLocation
                    PossibleMoves(Cnt).SourceDescription = Cell2Verbose(Pawns(Inx).MyCurrentLocation)
                    PossibleMoves(Cnt).Destination = OriginalDest
                    PossibleMoves(Cnt).DestinationDescription = Cell2Verbose(OriginalDest)
                    PossibleMoves(Cnt).NumberOfMoves = Score
                    PossibleMoves(Cnt).MakesAKill = KillPossible
                    PossibleMoves(Cnt).Profit = 0
                End If
            End If
        Next Inx
        ' The moves button image is only switched on here. An empty result leaves the image as it
        ' was.
        If PossibleMoves IsNot Nothing Then
            MainFrm.moves.Image = graphics.moves_enabled.Image
        End If
    End Sub
    ''' <summary>
    ''' Follows the same pattern as the forward search, but uses ValidateMoveBackWards and fills
    ''' only PossibleBackWardsMoves, leaving PossibleMoves untouched. It clears CanMove and
    ''' Destination on every pawn of both colours before testing. MakesAKill is never set, so it
    ''' keeps its default of False.
    ''' </summary>
    Sub GetPossibleBackWardsMoves()

        ' For each of my pawns I have to check if they can move
        Dim Cnt As Integer = 0
        Dim Inx As Integer = 0
        Dim CurPlyr As String = PlayerSequence(CurrentPlayer).myColor
        Dim OriginalDest As PictureBox = Nothing
        Dim DestinationNumber As Integer = 0
        ' Receives the number of the destination cell from the validation; it is not read here.
        If PossibleBackWardsMoves IsNot Nothing Then
            PossibleBackWardsMoves = Nothing
            Erase PossibleBackWardsMoves
        End If

        For Inx = 0 To Pawns.Length - 1
            Pawns(Inx).CanMove = False
            Pawns(Inx).Destination = Nothing
            ' Pawns still on a home cell are not tested for a backward move.
            If Pawns(Inx).MyColor = CurPlyr And Pawns(Inx).Finished = False And InStr(Pawns(Inx).MyCurrentLocation.Name, "home") = 0 Then
                If ValidateMoveBackWards(Inx, Pawns(Inx).MyCurrentLocation, DestinationNumber, OriginalDest) = True Then
                    If PossibleBackWardsMoves Is Nothing Then
                        ReDim PossibleBackWardsMoves(Cnt)
                    Else
                        Cnt += 1
                        ReDim Preserve PossibleBackWardsMoves(Cnt)
                    End If

                    Pawns(Inx).CanMove = True
                    Pawns(Inx).Destination = OriginalDest
                    PossibleBackWardsMoves(Cnt).Source = Pawns(Inx).MyCurrentLocation
                    PossibleBackWardsMoves(Cnt).SourceDescription = Cell2Verbose(Pawns(Inx).MyCurrentLocation)
                    PossibleBackWardsMoves(Cnt).Destination = OriginalDest
                    PossibleBackWardsMoves(Cnt).DestinationDescription = Cell2Verbose(OriginalDest)
                    PossibleBackWardsMoves(Cnt).NumberOfMoves = Score
                    ' Chances are that I don't need this in the backwards process. But let's ignore it.
                    PossibleBackWardsMoves(Cnt).Profit = 0
                End If
            End If
        Next Inx
        ' The moves button shows as enabled when a backward move was found.
        If PossibleBackWardsMoves IsNot Nothing Then
            MainFrm.moves.Image = graphics.moves_enabled.Image
        End If
        ' GetPossibleMoves normally follows this code, so please be LOOKING at that procedure before you decide what to do with this procedure.
    End Sub


    ''' <summary>
    ''' ResetBoard runs first, and it calls InitPawns, so positions and tags are fresh before player
    ''' 0, red, gets the dice. When the first player is a computer opponent, the spinner click
    ''' handler is called directly with vbNull as sender, so the game starts without user input.
    ''' </summary>
    Sub SetUpNewgame()

        ResetBoard()

        DiceClickBeingProcessed = False
        CurrentPlayer = 0
        MainFrm.pctCurrPlayer.Image = graphics.red_40.Image

        MainFrm.btn_spinner.Enabled = True
        MainFrm.btn_spinner.Image = graphics.spinner_enabled.Image
        Waiting4Dice = True

        UserBreaksOffGame = False
        MainFrm.btn_stop.Enabled = True
        MainFrm.btn_stop.Image = graphics.pb_stop_enabled.Image
        GameStage = "Running"

        MainFrm.lst_log.Items.Clear()
        MainFrm.pctCurrPlayer.Select()

        Log("Game on")

        Select Case PlayerSequence(CurrentPlayer).myTypeOfPlayer
            Case Init.HumanOpponent
                MainFrm.txt_info.Text = PlayerSequence(CurrentPlayer).myAlias & ", cast the dice."
            Case Init.ComputerOpponent
                MainFrm.txt_info.Text = "Computer Opponent " & PlayerSequence(CurrentPlayer).myAlias & " casts the dice."

                MainFrm.btn_spinner_Click(vbNull, Nothing)
                ' Calling, simulating a click event

        End Select
    End Sub

    ''' <summary>
    ''' Returns True as soon as one pawn of the current colour sits on a cell whose name starts with
    ''' p, r or c and does not contain "home". For example, "r7" counts. "red_home3" starts with r
    ''' but is excluded. Finish cells such as "z2" or "x2" start with other letters and do not
    ''' count.
    ''' </summary>
    Function PlayerIsOnBoard() As Boolean
        Dim Answer As Boolean = False

        For Each Pawn As PawnRecord In Pawns
            If Pawn.MyColor = PlayerSequence(CurrentPlayer).myColor Then
                If InStr("prc", Left(Pawn.MyCurrentLocation.Name, 1)) <> 0 And InStr(Pawn.MyCurrentLocation.Name, "home") = 0 Then
                    Answer = True
                    Exit For
                End If
            End If
        Next Pawn
        Return Answer
    End Function

    ''' <summary>
    ''' Blanks the image and Tag of every control whose name starts with p, r, c, x or z. The second
    ''' InStr test passes only when the control's name does not occur inside the text "pb_new". All
    ''' fourteen home cells are then repainted with pawn images and the current-player picture is
    ''' set to grey. Finally InitPawns rebuilds the pawn records and home tags, and both extra-turn
    ''' flags are cleared.
    ''' </summary>
    Sub ResetBoard()
        ' Removes all pawns from the playing field

        For Each element As PictureBox In MainFrm.Controls.OfType(Of PictureBox)()

            If InStr("prcxz", Left(element.Name, 1)) <> 0 And InStr("pb_new", element.Name) = 0 Then
                element.Image = Nothing
                element.Tag = ""
            End If
        Next element
        MainFrm.purple_home1.Image = graphics.purple_40.Image
        MainFrm.purple_home2.Image = graphics.purple_40.Image
        MainFrm.purple_home3.Image = graphics.purple_40.Image
        MainFrm.purple_home4.Image = graphics.purple_40.Image
        MainFrm.purple_home5.Image = graphics.purple_40.Image
        MainFrm.purple_home6.Image = graphics.purple_40.Image
        MainFrm.purple_home7.Image = graphics.purple_40.Image

        MainFrm.red_home1.Image = graphics.red_40.Image
        MainFrm.red_home2.Image = graphics.red_40.Image
        MainFrm.red_home3.Image = graphics.red_40.Image
        MainFrm.red_home4.Image = graphics.red_40.Image
        MainFrm.red_home5.Image = graphics.red_40.Image
        MainFrm.red_home6.Image = graphics.red_40.Image
        MainFrm.red_home7.Image = graphics.red_40.Image

        MainFrm.pctCurrPlayer.Image = graphics.grey_50.Image

        InitPawns()

        PlayerSequence(0).XtraTurnAllowed = False
        PlayerSequence(1).XtraTurnAllowed = False
    End Sub

    ''' <summary>
    ''' Uses WriteLog to write Visual Basic source for a DragLeave handler for each PictureBox whose
    ''' name starts with p, r or c. Each generated handler passes its own control to
    ''' DoBoardDragLeave.
    ''' </summary>
    Sub GenerateVeldenDefinitie()
        For Each element As PictureBox In MainFrm.Controls.OfType(Of PictureBox)()
            ' InStr returns a position, and any nonzero value is treated as True.
            If InStr("prc", Left(element.Name, 1)) Then
                WriteLog("Private sub " & element.Name & "_DragLeave(sender As Object, e As EventArgs)" & " Handles " & element.Name & ".DragLeave")
                WriteLog("Dim pb As PictureBox =" & element.Name)
                WriteLog(" DoBoardDragLeave(sender, e, pb)")
                WriteLog("End Sub" & vbCrLf & vbCrLf)
            End If
        Next element
    End Sub

    ''' <summary>
    ''' Animates pb_bullet from Bron toward Bestemming, with both points offset by 10 pixels. The
    ''' bullet moves in 8-pixel steps and pauses StepSpeed milliseconds after each step.
    ''' Application.DoEvents lets the form repaint during the loop, which otherwise holds the UI
    ''' thread for the whole flight. Any exception is swallowed and logged only when Debugrun is
    ''' set.
    ''' </summary>
    Sub Shoot(Bron As PictureBox, Bestemming As PictureBox)
        Try
            Dim StepX As Single
            Dim StepY As Single
            Dim RatioXY As Single
            Dim StepSpeed As Integer = 18
            Dim intCount As Long
            StepX = Bron.Location.X + 10
            StepY = Bron.Location.Y + 10
            MainFrm.pb_bullet.Location = New Point(StepX, StepY)
            MainFrm.pb_bullet.Visible = True
            MainFrm.pb_bullet.BringToFront()

            Dim stepsource_X As Long = MainFrm.pb_bullet.Location.X
            Dim stepsource_Y As Long = MainFrm.pb_bullet.Location.Y
            Dim stepdest_X As Long = Bestemming.Location.X + 10
            Dim stepdest_Y As Long = Bestemming.Location.Y + 10

            ' On the same row the bullet moves along X only, in steps of plus or minus 8, because
            ' RatioXY is 1 here.
            If stepsource_Y = stepdest_Y Then
                RatioXY = 1
                If stepdest_X > stepsource_X Then
                    intCount = 8
                Else
                    intCount = -8
                End If

                StepY = stepsource_Y
                For StepX = stepsource_X To stepdest_X Step intCount * RatioXY
                    MainFrm.pb_bullet.Location = New Point(StepX, StepY)
                    MainFrm.pb_bullet.BringToFront()
                    Application.DoEvents()
                    System.Threading.Thread.Sleep(StepSpeed)
                Next StepX
                MainFrm.pb_bullet.Left = Bestemming.Left

            Else
                ' Otherwise Y steps by plus or minus 8, and X advances RatioXY pixels for each
                ' pixel of Y. For example, from (100,100) to (180,140) the ratio is 80/40 = 2. Y
                ' runs 100, 108 and so on up to 140, six steps, and X gains 16 on each step.
                If stepdest_Y > stepsource_Y Then
                    intCount = 8
                Else
                    intCount = -8
                End If


                RatioXY = (stepdest_X - stepsource_X) / Math.Abs(stepsource_Y - stepdest_Y)

                StepX = stepsource_X
                For StepY = stepsource_Y To stepdest_Y Step intCount
                    StepX += RatioXY * Math.Abs(intCount)
                    MainFrm.pb_bullet.Location = New Point(StepX, StepY)
                    MainFrm.pb_bullet.BringToFront()
                    Application.DoEvents()
                    System.Threading.Thread.Sleep(StepSpeed)
                Next StepY

                ' After the loop the bullet snaps to the destination's own Left and Top, without
                ' the 10-pixel offset.
                MainFrm.pb_bullet.Left = Bestemming.Left
                MainFrm.pb_bullet.Top = Bestemming.Top
            End If

            ' The bullet is hidden, and DoEvents paints that change before the routine returns.
            MainFrm.pb_bullet.Visible = False
            Application.DoEvents()
            If Debugrun Then WriteLog("[Shoot] end")
        Catch ex As Exception
            If Debugrun Then WriteLog("[Shoot] error ignored:" & ex.Message)
        End Try
    End Sub
End Module
