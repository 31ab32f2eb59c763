' Forwards the mouse and drag-and-drop events of the board's PictureBox squares to a small set of
' shared board routines, so that every square takes the same path. Each of the 26 squares wired
' here has the same five handlers, bound by Handles clauses: DragEnter, DragDrop, MouseMove,
' MouseDown and MouseEnter. The DragEnter handlers treat the sender as the destination PictureBox.
' The DragDrop handlers also take the source PictureBox out of the drag payload before calling
' DoBoardDragDrop. The mouse handlers pass sender and event arguments through unchanged, and none
' of the handlers keeps state of its own.
Partial Public Class MainFrm
    Inherits Form

#Region "Board Drag and Drop, mouse"
    ''' <summary>
    ''' The Handles clause binds this method to one control's DragEnter event, which requires
    ''' purple_home4 to be a WithEvents field of the form. Renaming the control in the designer
    ''' means renaming it in every Handles clause for it, or the build fails. WinForms raises
    ''' DragEnter and DragDrop only when the control's AllowDrop is True.
    ''' </summary>
    Private Sub purple_home4_DragEnter(sender As Object, e As DragEventArgs) Handles purple_home4.DragEnter
        ' Assigning Object to PictureBox is an implicit narrowing conversion, so it compiles only
        ' with Option Strict off. It throws InvalidCastException at run time if this handler is
        ' ever attached to a control that is not a PictureBox.
        Dim DestPic As PictureBox = sender
        ' The square under the cursor is passed twice, once as the raw sender and once typed as
        ' DestPic. In WinForms, a drop is only delivered later if e.Effect is left as something
        ' other than None during the drag, so this call governs whether DragDrop is raised on this
        ' square at all.
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    ''' <summary>
    ''' Runs when the mouse button is released over this square while a drag whose effect it
    ''' accepted is in progress.
    ''' </summary>
    Private Sub purple_home4_DragDrop(sender As Object, e As DragEventArgs) Handles purple_home4.DragDrop
        ' GetData with a Type key looks up data stored under that type's format. If the drag
        ' payload holds no PictureBox, for example text or files, it returns Nothing, and SrcPic
        ' reaches DoBoardDragDrop as Nothing rather than raising an error here.
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        ' DestPic is the square that receives the drop, and SrcPic is whatever PictureBox was
        ' packed into the payload. If the payload holds this same square, both variables reference
        ' one object.
        Dim DestPic As PictureBox = sender
        ' The handler makes no checks of its own. Any acceptance, rejection or null handling of
        ' the drop happens inside DoBoardDragDrop, which gets source and destination in that
        ' order.
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    ''' <summary>
    ''' MouseMove is raised many times while the pointer moves over the square, so any work added
    ''' here runs on every movement step.
    ''' </summary>
    Private Sub purple_home4_MouseMove(sender As Object, e As MouseEventArgs) Handles purple_home4.MouseMove
        'variables in use : nothing to initialize

        DoBoardMouseMove(sender, e)
    End Sub

    ''' <summary>
    ''' MouseDown fires once per button press on this square, and MouseEventArgs carries the button,
    ''' click count and client-relative position, all forwarded untouched.
    ''' </summary>
    Private Sub purple_home4_MouseDown(sender As Object, e As MouseEventArgs) Handles purple_home4.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' MouseEnter supplies plain EventArgs with no position, and it fires once each time the
    ''' pointer crosses into the square. The method name drops the underscore used by the other
    ''' handlers, which has no effect because the binding comes only from Handles.
    ''' </summary>
    Private Sub purple_home4MouseEnter(sender As Object, e As EventArgs) Handles purple_home4.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    '--------------------------------------------------------
    '--   DRAG-DROP/MOUSE - PURPLE
    '--------------------------------------------------------
    Private Sub purple_home5_DragEnter(sender As Object, e As DragEventArgs) Handles purple_home5.DragEnter
        ' This is the same typed-destination step as for purple_home4. The implicit cast is the
        ' only point on the DragEnter path where a sender of another type would fail.
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub purple_home5_DragDrop(sender As Object, e As DragEventArgs) Handles purple_home5.DragDrop
        ' Each DragDrop handler reads the payload itself instead of relying on anything saved at
        ' DragEnter, so the two events share no variables in this file.
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        ' The X and Y in DragEventArgs are screen coordinates, unlike the client coordinates in
        ' MouseEventArgs. Any position math in the shared routine has to account for that
        ' difference.
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub purple_home5_MouseMove(sender As Object, e As MouseEventArgs) Handles purple_home5.MouseMove
        'variables in use : nothing to initialize

        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub purple_home5_MouseDown(sender As Object, e As MouseEventArgs) Handles purple_home5.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' As with every square, MouseEnter forwards the sender. The entered square is known downstream
    ''' only through that object reference.
    ''' </summary>
    Private Sub purple_home5MouseEnter(sender As Object, e As EventArgs) Handles purple_home5.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' r5 repeats the purple_home4 pattern exactly. A change to the shape of one handler has to be
    ''' mirrored across all 26 squares to keep them behaving alike.
    ''' </summary>
    Private Sub r5_DragEnter(sender As Object, e As DragEventArgs) Handles r5.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    ''' <summary>
    ''' Drop handling for r5 is identical to every other square. Only the object arriving as sender,
    ''' and therefore as DestPic, differs.
    ''' </summary>
    Private Sub r5_DragDrop(sender As Object, e As DragEventArgs) Handles r5.DragDrop
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub r5_MouseMove(sender As Object, e As MouseEventArgs) Handles r5.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    ''' <summary>
    ''' All five handlers of a square run on the UI thread, so long work in the shared routine
    ''' blocks drawing until it returns.
    ''' </summary>
    Private Sub r5_MouseDown(sender As Object, e As MouseEventArgs) Handles r5.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub r5MouseEnter(sender As Object, e As EventArgs) Handles r5.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' The order in which handlers are declared has no effect on dispatch, because each Handles
    ''' binding is independent of the others.
    ''' </summary>
    Private Sub r4_DragEnter(sender As Object, e As DragEventArgs) Handles r4.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub r4_DragDrop(sender As Object, e As DragEventArgs) Handles r4.DragDrop
        ' A Nothing result from GetData is not filtered here. The shared routine sees it just as
        ' it would from any other square.
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub r4_MouseMove(sender As Object, e As MouseEventArgs) Handles r4.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub r4_MouseDown(sender As Object, e As MouseEventArgs) Handles r4.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub r4MouseEnter(sender As Object, e As EventArgs) Handles r4.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' r3 follows the same five-handler set. Adding a square to the board means adding all five
    ''' handlers with matching Handles clauses, or that square will ignore those events.
    ''' </summary>
    Private Sub r3_DragEnter(sender As Object, e As DragEventArgs) Handles r3.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub r3_DragDrop(sender As Object, e As DragEventArgs) Handles r3.DragDrop
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub r3_MouseMove(sender As Object, e As MouseEventArgs) Handles r3.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub r3_MouseDown(sender As Object, e As MouseEventArgs) Handles r3.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub r3MouseEnter(sender As Object, e As EventArgs) Handles r3.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' r2 gets its destination by the same implicit cast from sender.
    ''' </summary>
    Private Sub r2_DragEnter(sender As Object, e As DragEventArgs) Handles r2.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub r2_DragDrop(sender As Object, e As DragEventArgs) Handles r2.DragDrop
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub r2_MouseMove(sender As Object, e As MouseEventArgs) Handles r2.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub r2_MouseDown(sender As Object, e As MouseEventArgs) Handles r2.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub r2MouseEnter(sender As Object, e As EventArgs) Handles r2.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' r1 follows the same wiring as the squares above it.
    ''' </summary>
    Private Sub r1_DragEnter(sender As Object, e As DragEventArgs) Handles r1.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub r1_DragDrop(sender As Object, e As DragEventArgs) Handles r1.DragDrop
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub r1_MouseMove(sender As Object, e As MouseEventArgs) Handles r1.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub r1_MouseDown(sender As Object, e As MouseEventArgs) Handles r1.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub r1MouseEnter(sender As Object, e As EventArgs) Handles r1.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' p5 is wired with the same five handlers. Nothing here distinguishes it from the r squares.
    ''' </summary>
    Private Sub p5_DragEnter(sender As Object, e As DragEventArgs) Handles p5.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub p5_DragDrop(sender As Object, e As DragEventArgs) Handles p5.DragDrop
        ' The source picture comes from the drag data, not from sender, which is always the square
        ' being dropped on.
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub p5_MouseMove(sender As Object, e As MouseEventArgs) Handles p5.MouseMove
        'variables in use : nothing to initialize

        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub p5_MouseDown(sender As Object, e As MouseEventArgs) Handles p5.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub p5MouseEnter(sender As Object, e As EventArgs) Handles p5.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' For p4, as for every square, the DragEnter result rests entirely on DoBoardDragEnter, since
    ''' this handler neither reads nor sets e.Effect itself.
    ''' </summary>
    Private Sub p4_DragEnter(sender As Object, e As DragEventArgs) Handles p4.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub p4_DragDrop(sender As Object, e As DragEventArgs) Handles p4.DragDrop
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub p4_MouseMove(sender As Object, e As MouseEventArgs) Handles p4.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub p4_MouseDown(sender As Object, e As MouseEventArgs) Handles p4.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub p4MouseEnter(sender As Object, e As EventArgs) Handles p4.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' The p3 handlers follow the same pattern as p4 and p5.
    ''' </summary>
    Private Sub p3_DragEnter(sender As Object, e As DragEventArgs) Handles p3.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub p3_DragDrop(sender As Object, e As DragEventArgs) Handles p3.DragDrop
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub p3_MouseMove(sender As Object, e As MouseEventArgs) Handles p3.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub p3_MouseDown(sender As Object, e As MouseEventArgs) Handles p3.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub p3MouseEnter(sender As Object, e As EventArgs) Handles p3.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' The p2 DragEnter handler repeats the shared destination step.
    ''' </summary>
    Private Sub p2_DragEnter(sender As Object, e As DragEventArgs) Handles p2.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub p2_DragDrop(sender As Object, e As DragEventArgs) Handles p2.DragDrop
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub p2_MouseMove(sender As Object, e As MouseEventArgs) Handles p2.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub p2_MouseDown(sender As Object, e As MouseEventArgs) Handles p2.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub p2MouseEnter(sender As Object, e As EventArgs) Handles p2.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' p1 completes this run of p squares with the same five handlers.
    ''' </summary>
    Private Sub p1_DragEnter(sender As Object, e As DragEventArgs) Handles p1.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub p1_DragDrop(sender As Object, e As DragEventArgs) Handles p1.DragDrop
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub p1_MouseMove(sender As Object, e As MouseEventArgs) Handles p1.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub p1_MouseDown(sender As Object, e As MouseEventArgs) Handles p1.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub p1MouseEnter(sender As Object, e As EventArgs) Handles p1.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' From c13 through c17, the five-handler set repeats with the same forwarding calls. These
    ''' squares differ from the others only by which PictureBox arrives as sender.
    ''' </summary>
    Private Sub c13_DragEnter(sender As Object, e As DragEventArgs) Handles c13.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub c13_DragDrop(sender As Object, e As DragEventArgs) Handles c13.DragDrop
        ' The same payload lookup is used here. A drag that carried a different type of object
        ' yields Nothing for SrcPic.
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub c13_MouseMove(sender As Object, e As MouseEventArgs) Handles c13.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    ''' <summary>
    ''' MouseDown on c13 is forwarded without inspecting which button was pressed, so left, right
    ''' and middle presses all reach the shared routine.
    ''' </summary>
    Private Sub c13_MouseDown(sender As Object, e As MouseEventArgs) Handles c13.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c13MouseEnter(sender As Object, e As EventArgs) Handles c13.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    Private Sub c14_DragEnter(sender As Object, e As DragEventArgs) Handles c14.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub c14_DragDrop(sender As Object, e As DragEventArgs) Handles c14.DragDrop
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub c14_MouseMove(sender As Object, e As MouseEventArgs) Handles c14.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c14_MouseDown(sender As Object, e As MouseEventArgs) Handles c14.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c14MouseEnter(sender As Object, e As EventArgs) Handles c14.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' c15 has the same DragEnter wiring as the other c squares.
    ''' </summary>
    Private Sub c15_DragEnter(sender As Object, e As DragEventArgs) Handles c15.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub c15_DragDrop(sender As Object, e As DragEventArgs) Handles c15.DragDrop
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub c15_MouseMove(sender As Object, e As MouseEventArgs) Handles c15.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c15_MouseDown(sender As Object, e As MouseEventArgs) Handles c15.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c15MouseEnter(sender As Object, e As EventArgs) Handles c15.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' c16 is bound through Handles like every other square. If c16 loses its WithEvents
    ''' declaration, this clause stops compiling.
    ''' </summary>
    Private Sub c16_DragEnter(sender As Object, e As DragEventArgs) Handles c16.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub c16_DragDrop(sender As Object, e As DragEventArgs) Handles c16.DragDrop
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub c16_MouseMove(sender As Object, e As MouseEventArgs) Handles c16.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c16_MouseDown(sender As Object, e As MouseEventArgs) Handles c16.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c16MouseEnter(sender As Object, e As EventArgs) Handles c16.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' c17 is the last of the c squares wired in this file.
    ''' </summary>
    Private Sub c17_DragEnter(sender As Object, e As DragEventArgs) Handles c17.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub c17_DragDrop(sender As Object, e As DragEventArgs) Handles c17.DragDrop
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    ''' <summary>
    ''' MouseMove on c17 passes the event arguments on, and the position in them is relative to the
    ''' c17 control.
    ''' </summary>
    Private Sub c17_MouseMove(sender As Object, e As MouseEventArgs) Handles c17.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c17_MouseDown(sender As Object, e As MouseEventArgs) Handles c17.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c17MouseEnter(sender As Object, e As EventArgs) Handles c17.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub


    '--------------------------------------------------------
    '--   DRAG-DROP/MOUSE - RED
    '--------------------------------------------------------
    Private Sub r22_DragEnter(sender As Object, e As DragEventArgs) Handles r22.DragEnter
        ' The squares from here to the end use the same shared routines. None adds logic specific
        ' to one square.
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub r22_DragDrop(sender As Object, e As DragEventArgs) Handles r22.DragDrop
        ' Payload extraction is the same for r22. Only a PictureBox stored under its type format
        ' is returned.
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub r22_MouseMove(sender As Object, e As MouseEventArgs) Handles r22.MouseMove
        'variables in use : nothing to initialize

        DoBoardMouseMove(sender, e)
    End Sub

    ''' <summary>
    ''' A press on r22 is forwarded as is. Any decision about whether a drag may start from this
    ''' square lies outside this handler.
    ''' </summary>
    Private Sub r22_MouseDown(sender As Object, e As MouseEventArgs) Handles r22.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub r22MouseEnter(sender As Object, e As EventArgs) Handles r22.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    Private Sub r21_DragEnter(sender As Object, e As DragEventArgs) Handles r21.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub r21_DragDrop(sender As Object, e As DragEventArgs) Handles r21.DragDrop
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub r21_MouseMove(sender As Object, e As MouseEventArgs) Handles r21.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub r21_MouseDown(sender As Object, e As MouseEventArgs) Handles r21.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub r21MouseEnter(sender As Object, e As EventArgs) Handles r21.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' r20 repeats the same typed destination cast.
    ''' </summary>
    Private Sub r20_DragEnter(sender As Object, e As DragEventArgs) Handles r20.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub r20_DragDrop(sender As Object, e As DragEventArgs) Handles r20.DragDrop
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub r20_MouseMove(sender As Object, e As MouseEventArgs) Handles r20.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub r20_MouseDown(sender As Object, e As MouseEventArgs) Handles r20.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub r20MouseEnter(sender As Object, e As EventArgs) Handles r20.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' r19 takes the DragEnter path shared by all squares.
    ''' </summary>
    Private Sub r19_DragEnter(sender As Object, e As DragEventArgs) Handles r19.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub r19_DragDrop(sender As Object, e As DragEventArgs) Handles r19.DragDrop
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub r19_MouseMove(sender As Object, e As MouseEventArgs) Handles r19.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub r19_MouseDown(sender As Object, e As MouseEventArgs) Handles r19.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub r19MouseEnter(sender As Object, e As EventArgs) Handles r19.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' r18 is wired with the same five handlers as its neighbours.
    ''' </summary>
    Private Sub r18_DragEnter(sender As Object, e As DragEventArgs) Handles r18.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub r18_DragDrop(sender As Object, e As DragEventArgs) Handles r18.DragDrop
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub r18_MouseMove(sender As Object, e As MouseEventArgs) Handles r18.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub r18_MouseDown(sender As Object, e As MouseEventArgs) Handles r18.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub r18MouseEnter(sender As Object, e As EventArgs) Handles r18.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' purple_home7 gets the same five handlers as purple_home4 and purple_home5.
    ''' </summary>
    Private Sub purple_home7_DragEnter(sender As Object, e As DragEventArgs) Handles purple_home7.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub purple_home7_DragDrop(sender As Object, e As DragEventArgs) Handles purple_home7.DragDrop
        ' For purple_home7, the source picture is again read from the drag payload.
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub purple_home7_MouseMove(sender As Object, e As MouseEventArgs) Handles purple_home7.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub purple_home7_MouseDown(sender As Object, e As MouseEventArgs) Handles purple_home7.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub purple_home7MouseEnter(sender As Object, e As EventArgs) Handles purple_home7.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' p22 starts the last run of p squares, and its wiring matches p1 to p5.
    ''' </summary>
    Private Sub p22_DragEnter(sender As Object, e As DragEventArgs) Handles p22.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub p22_DragDrop(sender As Object, e As DragEventArgs) Handles p22.DragDrop
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub p22_MouseMove(sender As Object, e As MouseEventArgs) Handles p22.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub p22_MouseDown(sender As Object, e As MouseEventArgs) Handles p22.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub p22MouseEnter(sender As Object, e As EventArgs) Handles p22.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    ''' <summary>
    ''' p21 passes sender on as the destination in the same way.
    ''' </summary>
    Private Sub p21_DragEnter(sender As Object, e As DragEventArgs) Handles p21.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    Private Sub p21_DragDrop(sender As Object, e As DragEventArgs) Handles p21.DragDrop
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    Private Sub p21_MouseMove(sender As Object, e As MouseEventArgs) Handles p21.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub p21_MouseDown(sender As Object, e As MouseEventArgs) Handles p21.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub p21MouseEnter(sender As Object, e As EventArgs) Handles p21.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub

    Private Sub p20_DragEnter(sender As Object, e As DragEventArgs) Handles p20.DragEnter
        Dim DestPic As PictureBox = sender
        DoBoardDragEnter(sender, e, DestPic)
    End Sub

    ''' <summary>
    ''' p20 is the last square whose drop is routed here. Every DragDrop handler in this file calls
    ''' DoBoardDragDrop with the same four arguments in the same order.
    ''' </summary>
    Private Sub p20_DragDrop(sender As Object, e As DragEventArgs) Handles p20.DragDrop
        Dim SrcPic As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim DestPic As PictureBox = sender
        DoBoardDragDrop(sender, e, SrcPic, DestPic)
    End Sub

    ''' <summary>
    ''' p20 MouseMove events are forwarded unchanged, like those of every other square.
    ''' </summary>
    Private Sub p20_MouseMove(sender As Object, e As MouseEventArgs) Handles p20.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub p20_MouseDown(sender As Object, e As MouseEventArgs) Handles p20.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' p20 MouseEnter is the final binding. Any square not listed in a Handles clause in this file
    ''' gets none of these shared behaviours from it.
    ''' </summary>
    Private Sub p20MouseEnter(sender As Object, e As EventArgs) Handles p20.MouseEnter
        DoBoardMouseEnter(sender, e)
    End Sub
#End Region
End Class
