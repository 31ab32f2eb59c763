Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test on one thread of its own: the program keeps its forms per thread (My.Forms),
''' so all tests must see the same MainFrm. A test that opens a MsgBox ends by time-out unless
''' OnMessageBox closes it.
''' </summary>
Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each Job As Action In Work.GetConsumingEnumerable()
                                    Job()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Private Stuck As Boolean = False

    Sub Run(Test As Action)
        If Stuck Then Throw New TimeoutException("An earlier test left the test thread waiting in a message box.")
        Dim Failure As ExceptionDispatchInfo = Nothing
        Dim Done As New ManualResetEventSlim()
        Work.Add(Sub()
                     Try
                         Test()
                     Catch ex As Exception
                         Failure = ExceptionDispatchInfo.Capture(ex)
                     Finally
                         Done.Set()
                     End Try
                 End Sub)
        If Not Done.Wait(TimeSpan.FromSeconds(60)) Then
            Stuck = True
            Throw New TimeoutException("The test did not end: a message box may wait for a click.")
        End If
        If Failure IsNot Nothing Then Failure.Throw()
    End Sub

    ''' <summary>The program's forms on the test thread; MainFrm is shown once, so its Load has run.</summary>
    ReadOnly Property Forms As Global.Senet_Ur.My.MyProject.MyForms
        Get
            If Not Global.Senet_Ur.My.MyProject.Forms.MainFrm.Visible Then
                Global.Senet_Ur.My.MyProject.Forms.MainFrm.Show()
                Application.DoEvents()
            End If
            Return Global.Senet_Ur.My.MyProject.Forms
        End Get
    End Property

    '''<summary>A new game between two human players, Red to play, as File > New Game leaves it.</summary>
    Sub NewGame()
        Forms.MainFrm.Activate()
        InitPlayers()
        SetUpNewgame()
        MovingForWards = True
    End Sub

    '''<summary>Puts pawn Inx on Cell with the Tags that the moving code gives them.</summary>
    Sub Place(Inx As Integer, Cell As PictureBox)
        Pawns(Inx).MyCurrentLocation.Tag = ""
        Pawns(Inx).MyCurrentLocation = Cell
        Cell.Tag = Pawns(Inx).MyBaseLocation.Name
    End Sub

    '''<summary>Bears pawn Inx off onto its finish cell.</summary>
    Sub Finish(Inx As Integer)
        Pawns(Inx).MyCurrentLocation.Tag = ""
        Pawns(Inx).MyCurrentLocation = Pawns(Inx).MyFinishLocation
        Pawns(Inx).Finished = True
    End Sub

    '''<summary>Clicks the spinner and waits until its timer has drawn the score.</summary>
    Sub Spin()
        Forms.MainFrm.btn_spinner_Click(Nothing, Nothing)
        Dim Until As Date = Now.AddSeconds(10)
        While Waiting4Dice And Now < Until
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    '''<summary>Raises the Click event of a control, as a click of the mouse does.</summary>
    Sub Click(Target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {EventArgs.Empty})
    End Sub

    '''<summary>Runs Act once a dialog that is about to be shown modally is open.</summary>
    Sub OnDialog(Act As Action)
        Dim Tick As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler Tick.Tick, Sub()
                                  Tick.Stop()
                                  Act()
                              End Sub
        Tick.Start()
    End Sub

    '''<summary>Closes the next message box that is shown, as a click on its OK button does.</summary>
    Sub OnMessageBox()
        Dim Tick As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler Tick.Tick, Sub()
                                  For Each Box As Form In Application.OpenForms
                                      If Box.GetType().Name = "MessageBoxForm" Then
                                          Tick.Stop()
                                          Box.Close()
                                          Exit For
                                      End If
                                  Next
                              End Sub
        Tick.Start()
    End Sub
End Module
