Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test on one thread of its own: the program keeps its forms per thread (My.Forms),
''' so all tests must see the same MainFrm. A test that opens a MsgBox ends by time-out.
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

    Sub Run(Test As Action)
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
        If Not Done.Wait(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("The test did not end: a message box may wait for a click.")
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
End Module
