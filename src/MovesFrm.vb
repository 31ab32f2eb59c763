''' <summary>
''' Shows candidate moves in a list for the user to pick from, and reports the choice through the
''' shared MoveIndex. On load it fills the list from PossibleMoves, or from PossibleBackWardsMoves
''' only when PossibleMoves is Nothing. Selecting a single row stores its zero-based index, and exit
''' sets -1 before closing.
''' </summary>
Public Class MovesFrm
    Private Sub MovesFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        spinner.Image = MainFrm.spinner.Image
        Call Vul_LV()
    End Sub
    Private Sub Vul_LV()
        lv.Items.Clear()
        btn_move.Enabled = False
        ' Forward moves take precedence, so a non-Nothing but empty PossibleMoves yields an empty
        ' list.
        If Not PossibleMoves Is Nothing Then
            For i = 0 To PossibleMoves.Length - 1
                Dim lvi As ListViewItem = New ListViewItem
                With lvi
                    ' Row labels are one-based; the selection handler subtracts one, so row "3"
                    ' maps back to array index 2.
                    .Text = (i + 1).ToString
                    .SubItems.Add(PossibleMoves(i).SourceDescription)
                    .SubItems.Add(PossibleMoves(i).DestinationDescription)
                    .SubItems.Add(PossibleMoves(i).Profit)
                End With
                lv.Items.Add(lvi)
            Next
        ElseIf Not PossibleBackWardsMoves Is Nothing Then
            For i = 0 To PossibleBackWardsMoves.Length - 1
                Dim lvi As ListViewItem = New ListViewItem
                With lvi
                    .Text = (i + 1).ToString
                    .SubItems.Add(PossibleBackWardsMoves(i).SourceDescription)
                    .SubItems.Add(PossibleBackWardsMoves(i).DestinationDescription)
                    .SubItems.Add(PossibleBackWardsMoves(i).Profit)
                End With
                lv.Items.Add(lvi)
            Next
        End If

    End Sub

    ''' <summary>
    ''' MoveIndex is left as the last single selection set it.
    ''' </summary>
    Private Sub btn_move_Click(sender As Object, e As EventArgs) Handles btn_move.Click
        Me.Close()
    End Sub
    Private Sub lv_MouseUp(sender As Object, e As MouseEventArgs) Handles lv.MouseUp
        If lv.SelectedItems.Count = 0 Then
            btn_move.Enabled = False
        Else
            btn_move.Enabled = True
        End If
    End Sub


    Private Sub lv_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv.SelectedIndexChanged
        ' With several rows selected, neither the button state nor MoveIndex changes.
        Select Case lv.SelectedItems.Count
            Case 0
                btn_move.Enabled = False
            Case 1
                Dim lvi As ListViewItem = lv.SelectedItems.Item(0)
                btn_move.Enabled = True
                MoveIndex = CInt(lvi.Text) - 1
        End Select

    End Sub

    Private Sub btn_exit_Click(sender As Object, e As EventArgs) Handles btn_exit.Click
        ' -1 signals that no move was chosen.
        MoveIndex = -1
        Me.Close()
    End Sub
End Class
