''' <summary>
''' Ranks the entries of PossibleMoves for one side by trying each move on SimPawns, a working array
''' filled from Pawns, scoring the resulting board and then undoing the move. SimulateAMove records
''' a single move in SimulatedMove(0) and applies it. GetSimBoardvalues then sets RedValue and
''' PurpleValue from SimPawns, and ReverseASimulation restores the two pawns the move touched. The
''' calls must run in that order for each move, because the undo reads only the latest record. The
''' scored moves are finally comb-sorted by Profit, with the highest first.
''' </summary>
Module SimMod

    Public Sub AnalyseRedmoves()
        Dim rowcnt As Integer

        ' SimPawns gets the same length as Pawns, which GetSimBoardvalues relies on when it loops
        ' over Pawns.Length but reads SimPawns.
        ReDim SimPawns(Pawns.Length - 1)

        For rowcnt = 0 To Pawns.Length - 1
            SimPawns(rowcnt) = Pawns(rowcnt)
        Next

        'Run simulations for all the suspects
        If Not PossibleMoves Is Nothing Then
            For rowcnt = 0 To PossibleMoves.Length - 1
                ' Kill moves pass Destination as HitField, so the pawn already standing there is
                ' sent to its base for the simulation.
                If PossibleMoves(rowcnt).MakesAKill Then
                    SimulateAMove(PossibleMoves(rowcnt).Source, PossibleMoves(rowcnt).Destination, PossibleMoves(rowcnt).Destination)
                Else
                    SimulateAMove(PossibleMoves(rowcnt).Source, PossibleMoves(rowcnt).Destination)
                End If

                ' Moves from p5 or r5 score with ComingFrom 5, which adds 20 to every c-field pawn
                ' in GetSimBoardvalues.
                If PossibleMoves(rowcnt).Source.Name = "p5" Or PossibleMoves(rowcnt).Source.Name = "r5" Then
                    GetSimBoardvalues(5)
                Else
                    GetSimBoardvalues()
                End If
                ' Profit is Red's total minus Purple's total after the move; for example, Red 260
                ' and Purple 300 give -40.
                PossibleMoves(rowcnt).Profit = RedValue - PurpleValue
                ReverseASimulation()
            Next

            'Sort the moves by descending profit
            Dim sortnr As Long
            Dim switchcnt As Integer
            Dim SwapMove As PossibleMovesRecord
            Dim SwapNr As Long

            ' The gap is divided by 1.3 before the first pass; with 6 moves the gaps are
            ' Int(5/1.3)=3, then 2, then 1, and 1 repeats until a pass makes no swap.
            sortnr = PossibleMoves.Length - 1
            Do
                'Initial sortnr is the number of unsorted elements
                sortnr = Int(sortnr / 1.3)
                If sortnr < 1 Then
                    'repeat until everything is properly sorted
                    sortnr = 1
                End If
                switchcnt = 0
                ' With a single move the gap becomes 1 and the loop runs from 0 to -1, so no swap
                ' happens and the Do loop ends after one pass.
                For rowcnt = 0 To (PossibleMoves.Length - 1 - sortnr)
                    SwapNr = rowcnt + sortnr
                    ' The lower-profit entry is moved right, so index 0 ends with the highest
                    ' profit.
                    If PossibleMoves(rowcnt).Profit < PossibleMoves(SwapNr).Profit Then
                        SwapMove = PossibleMoves(rowcnt)
                        PossibleMoves(rowcnt) = PossibleMoves(SwapNr)
                        PossibleMoves(SwapNr) = SwapMove
                        switchcnt = switchcnt + 1
                    End If
                Next
            Loop Until switchcnt = 0 And sortnr = 1

        End If

    End Sub

    ''' <summary>
    ''' Works the same as AnalyseRedmoves, except that Profit is measured from Purple's side.
    ''' </summary>
    Public Sub AnalysePurpleMoves()
        Dim rowcnt As Integer
        ReDim SimPawns(Pawns.Length - 1)

        For rowcnt = 0 To Pawns.Length - 1
            SimPawns(rowcnt) = Pawns(rowcnt)
        Next

        'Run simulations for all the suspects
        If Not PossibleMoves Is Nothing Then
            For rowcnt = 0 To PossibleMoves.Length - 1
                If PossibleMoves(rowcnt).MakesAKill Then
                    SimulateAMove(PossibleMoves(rowcnt).Source, PossibleMoves(rowcnt).Destination, PossibleMoves(rowcnt).Destination)
                Else
                    SimulateAMove(PossibleMoves(rowcnt).Source, PossibleMoves(rowcnt).Destination)
                End If

                If PossibleMoves(rowcnt).Source.Name = "p5" Or PossibleMoves(rowcnt).Source.Name = "r5" Then
                    GetSimBoardvalues(5)
                Else
                    GetSimBoardvalues()
                End If
                ' Purple's total minus Red's total, so a move that helps Purple ranks first.
                PossibleMoves(rowcnt).Profit = PurpleValue - RedValue
                ReverseASimulation()
            Next

            'Sort the moves by descending profit
            Dim sortnr As Long
            Dim switchcnt As Integer
            Dim SwapMove As PossibleMovesRecord
            Dim SwapNr As Long

            sortnr = PossibleMoves.Length - 1
            Do
                'Initial sortnr is the number of unsorted elements
                sortnr = Int(sortnr / 1.3)
                If sortnr < 1 Then
                    'repeat until everything is properly sorted
                    sortnr = 1
                End If
                switchcnt = 0
                For rowcnt = 0 To (PossibleMoves.Length - 1 - sortnr)
                    SwapNr = rowcnt + sortnr
                    If PossibleMoves(rowcnt).Profit < PossibleMoves(SwapNr).Profit Then
                        SwapMove = PossibleMoves(rowcnt)
                        PossibleMoves(rowcnt) = PossibleMoves(SwapNr)
                        PossibleMoves(SwapNr) = SwapMove
                        switchcnt = switchcnt + 1
                    End If
                Next
            Loop Until switchcnt = 0 And sortnr = 1

        End If

    End Sub

    ''' <summary>
    ''' Both totals are reset to 0 and rebuilt from SimPawns; ComingFrom changes the result only
    ''' when it equals 5.
    ''' </summary>
    Public Sub GetSimBoardvalues(Optional ByVal ComingFrom As Integer = -1)
        Dim PawnNr As Integer = 0
        Dim LocalValue As Integer = 0
        Dim LocalStoneValue As Integer = 0

        RedValue = 0
        PurpleValue = 0

        For rowcnt As Integer = 0 To (Pawns.Length - 1)
            ' InStr returns 0 when "home" is absent, so finished pawns and pawns on any field
            ' whose name contains "home" add nothing.
            If SimPawns(rowcnt).Finished = False And InStr(SimPawns(rowcnt).MyCurrentLocation.Name, "home") = 0 Then
                If Debugrun Then WriteLog("[GetSimBoardValues] determine value of  pawn on" & SimPawns(rowcnt).MyCurrentLocation.Name)
                LocalValue = 0
                LocalStoneValue = 0


                ' Only fields whose names start with p, r or c are scored; every other field adds
                ' nothing.
                Select Case Left(SimPawns(rowcnt).MyCurrentLocation.Name, 1)
                    Case "p", "r"
                        'We need value on top of hitting value 
                        PawnNr = CInt(Replace(SimPawns(rowcnt).MyCurrentLocation.Name, Left(SimPawns(rowcnt).MyCurrentLocation.Name, 1), "", 1, -1, CompareMethod.Binary))
                        LocalValue = PawnNr * 10
                        Select Case PawnNr
                            ' Field 5 ignores PawnNr*10 and takes a flat 60.
                            Case 5
                                ' we can assume every stone coming
                                'from (p)rison is a hit, since
                                'Purple starts on Red's pos 5
                                LocalValue = 60   'Play strongly under all conditions!!!!
                                LocalStoneValue = 0
                            Case 18
                                LocalStoneValue = 100000
                            Case 19
                                ' Field 19 comes out negative: 190 - 1000 = -810.
                                LocalStoneValue = -1000
                            Case 20 To 22
                                LocalStoneValue = 100000
                            Case 23
                                LocalStoneValue = 1000000
                            Case Else
                                LocalStoneValue = 0
                        End Select
                        LocalValue += LocalStoneValue
                        If Debugrun Then WriteLog("[GetSimBoardValues] pawn on " & SimPawns(rowcnt).MyCurrentLocation.Name & " has local value of " & LocalValue)


                        ' Only the colours "Red" and "Purple" are totalled; a pawn with any other
                        ' MyColor adds to neither side.
                        Select Case SimPawns(rowcnt).MyColor
                            Case "Red"
                                RedValue += LocalValue
                            Case "Purple"
                                PurpleValue += LocalValue
                        End Select

                    Case "c"
                        'We need value of stepping left on top of hit/threat during a trip to home
                        'Starting on p5

                        PawnNr = CInt(SimPawns(rowcnt).MyCurrentLocation.Name.Replace("c", ""))
                        LocalValue = PawnNr * 10

                        Select Case PawnNr
                            Case 9, 13, 17
                                LocalStoneValue = 25
                            Case Else
                                LocalStoneValue = 0
                        End Select

                        ' The bonus is added to every scored c-field pawn of both colours, not
                        ' only to a pawn that was hit.
                        If ComingFrom = 5 Then LocalStoneValue += 20  'Explicit hitting a C-stone is worth 20 !

                        LocalValue += LocalStoneValue
                        If Debugrun Then WriteLog("[GetSimBoardValues] pawn on " & SimPawns(rowcnt).MyCurrentLocation.Name & " has local value of " & LocalValue)

                        Select Case SimPawns(rowcnt).MyColor
                            Case "Red"
                                RedValue += LocalValue
                            Case "Purple"
                                PurpleValue += LocalValue
                        End Select
                End Select

            End If
        Next
    End Sub

    ''' <summary>
    ''' ReDim replaces the previous record, so only the latest simulated move can be undone.
    ''' </summary>
    Public Sub SimulateAMove(ByVal Van As PictureBox, ByVal Naar As PictureBox, Optional ByVal HitField As PictureBox = Nothing)
        Try
            ReDim SimulatedMove(0)
            SimulatedMove(0).OriginalLocation = Van
            SimulatedMove(0).OriginalDestination = Naar

            ' The moving pawn is the first SimPawns entry whose field name matches Van; if none
            ' matches, PawnInx keeps the value ReDim gave it.
            For rowcnt As Integer = 0 To SimPawns.Length - 1
                If SimPawns(rowcnt).MyCurrentLocation.Name = Van.Name Then
                    SimulatedMove(0).PawnInx = rowcnt
                    Exit For
                End If
            Next

            If HitField IsNot Nothing Then
                SimulatedMove(0).SimulateHit = True
                SimulatedMove(0).VictimLocation = HitField

                ' This search runs before the mover is placed on the same field, so it finds the
                ' victim and not the mover.
                For rowcnt As Integer = 0 To SimPawns.Length - 1
                    If SimPawns(rowcnt).MyCurrentLocation.Name = HitField.Name Then
                        SimulatedMove(0).VictimInx = rowcnt
                        Exit For
                    End If
                Next
                ' The victim's base is read before any pawn moves, and it is where the victim goes
                ' for the simulation.
                SimulatedMove(0).VictimBase = SimPawns(SimulatedMove(0).VictimInx).MyBaseLocation
            Else
                SimulatedMove(0).SimulateHit = False
            End If

            SimPawns(SimulatedMove(0).PawnInx).MyCurrentLocation = SimulatedMove(0).OriginalDestination
            If SimulatedMove(0).SimulateHit Then
                SimPawns(SimulatedMove(0).VictimInx).MyCurrentLocation = SimulatedMove(0).VictimBase
            End If

            Application.DoEvents()
        Catch ex As Exception
            If Debugrun Then WriteLog("------ERROR DUMP------")
            If Debugrun Then WriteLog("[SimulateAMove] Error")
            If Debugrun Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun Then WriteLog(ex.Message)
            If Debugrun Then WriteLog(ex.StackTrace)
            If Debugrun Then WriteLog("----------------------")
            MsgBox("[SimulateAMove] Error: " & ex.Message)
        End Try
    End Sub

    Public Sub ReverseASimulation()
        Try
            ' When no move has been recorded, a message is shown and SimPawns is left unchanged.
            If SimulatedMove(0).OriginalLocation Is Nothing Then
                MsgBox("Nothing to reverse")
                Exit Sub
            End If
            ' The mover goes back to Van, the field saved as OriginalLocation.
            SimPawns(SimulatedMove(0).PawnInx).MyCurrentLocation = SimulatedMove(0).OriginalLocation

            If SimulatedMove(0).SimulateHit Then
                ' The victim returns to HitField, which for kill moves is the mover's destination.
                SimPawns(SimulatedMove(0).VictimInx).MyCurrentLocation = SimulatedMove(0).VictimLocation
            End If
        Catch ex As Exception
            If Debugrun Then WriteLog("------ERROR DUMP------")
            If Debugrun Then WriteLog("[ReverseASimulation] Error")
            If Debugrun Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun Then WriteLog(ex.Message)
            If Debugrun Then WriteLog(ex.StackTrace)
            If Debugrun Then WriteLog("----------------------")
            MsgBox("[ReverseASimulation] Error: " & ex.Message)
        End Try
    End Sub

End Module
