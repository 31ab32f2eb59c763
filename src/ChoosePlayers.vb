''' <summary>
''' Edits the names and player types of the two PlayerSequence entries. Loading fills the controls
''' from those entries and clears the shared cancel flag. OK writes the controls back, and Cancel
''' only sets the flag.
''' </summary>
Public Class ChoosePlayers

    Private Sub ChoosePlayers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitControls()
    End Sub

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        ' Entry 0 of PlayerSequence is Red and entry 1 is Purple.
        PlayerSequence(0).myAlias = txt_red_name.Text
        PlayerSequence(0).myTypeOfPlayer = cmb_red_type.Text
        PlayerSequence(1).myAlias = txt_purple_name.Text
        PlayerSequence(1).myTypeOfPlayer = cmb_purple_type.Text
        Me.Close()
    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        ' The players and the board stay as they were; the caller reads the flag.
        Init.CancelWasPressed = True
        Me.Close()
    End Sub

    Private Sub InitControls()
        ' Cleared on every load, so a cancel from an earlier showing is not read again.
        Init.CancelWasPressed = False
        txt_red_name.Text = PlayerSequence(0).myAlias
        txt_purple_name.Text = PlayerSequence(1).myAlias
        cmb_red_type.Items.Clear()
        cmb_red_type.Items.AddRange(New Object() {Init.HumanOpponent, Init.ComputerOpponent})
        cmb_purple_type.Items.Clear()
        cmb_purple_type.Items.AddRange(New Object() {Init.HumanOpponent, Init.ComputerOpponent})
        ' SelectedItem only picks an entry when the stored type equals one of the two items just
        ' added.
        cmb_red_type.SelectedItem = PlayerSequence(0).myTypeOfPlayer
        cmb_purple_type.SelectedItem = PlayerSequence(1).myTypeOfPlayer
        txt_red_name.Select()
    End Sub
End Class
