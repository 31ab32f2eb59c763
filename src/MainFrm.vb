' Sets up the main form when it loads and sends pointer and drag events from nineteen picture
' boxes to one shared routine per kind of event. On load it sets the log directory and a debug log
' file name for this run, initializes players and then pawns, and moves focus to pb_new. The
' handlers below do no game work of their own. Each one casts the sender, and for drops the
' dragged payload, to PictureBox and hands it to DoBoardDragEnter, DoBoardDragDrop,
' DoBoardMouseMove, DoBoardMouseDown or DoBoardMouseEnter. r23, p23, c6 to c12, red_home1 to
' red_home7 and purple_home1 to purple_home3 each have the same five handlers, so changes in
' behaviour belong in those shared routines.
Partial Public Class MainFrm
    Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Fires once, before the form is first displayed, so the log paths and the player and pawn setup
  ''' are in place before any picture box below can raise a mouse or drag event.
  ''' </summary>
  Private Sub MainFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    ' My.Application.Info.DirectoryPath is the folder of the running executable, so the log folder
    ' is placed beside the program rather than under the current working directory; this line only
    ' builds the path and creates nothing on disk.
    LogDir = IO.Path.Combine(My.Application.Info.DirectoryPath, "log")
    ' Each date and time part is appended with plain ToString, which adds no leading zeros. A
    ' month of 3 adds one digit and an hour of 14 adds two, so the length of the name varies from
    ' run to run. Combine puts the file under LogDir, the folder built on the line above.
    DebugLogFile = IO.Path.Combine(LogDir, "Debugrun_" & DateTime.Now.Year.ToString & DateTime.Now.Month.ToString & DateTime.Now.Day.ToString & DateTime.Now.Hour.ToString & DateTime.Now.Minute.ToString & DateTime.Now.Second.ToString & ".log")

    ' Both paths are assigned first, so they already hold this run's values when the two
    ' initialization calls execute.
    InitPlayers()
    InitPawns()

    ' Select moves keyboard focus to pb_new, so keyboard input goes there straight after startup
    ' instead of to the first control in tab order.
    pb_new.Select()

  End Sub 'Load

#Region "mouse and paint events"

  ''' <summary>
  ''' Raised when a drag first crosses into r23. Windows Forms raises DragDrop on a control only if
  ''' it allows drops and the effect left in e.Effect during the drag is not None. Whatever
  ''' DoBoardDragEnter does with e therefore decides whether r23_DragDrop ever runs.
  ''' </summary>
  Private Sub r23_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles r23.DragEnter
    ' CType throws InvalidCastException for anything that is not a PictureBox; the Handles clause
    ' binds this method only to r23's event, so sender is r23 itself.
    Dim route As PictureBox = CType(sender, PictureBox)

    ' The same object is passed twice, once untyped as sender and once typed as route, so the
    ' shared routine can use either without casting again.
    Call DoBoardDragEnter(sender, e, route)

  End Sub 'r23 DragEnter event

  Private Sub r23_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles r23.DragDrop
    ' GetData looks up the payload stored under the PictureBox format by whatever started the
    ' drag. If the data holds no such format, GetData returns Nothing, and CType then passes
    ' Nothing on as image rather than failing.
    Dim image As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
    ' The drop target is the control under the pointer, here r23, while image is the dragged
    ' PictureBox taken from the data.
    Dim destination As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragDrop(sender, e, image, destination)

  End Sub 'r23 DragDrop event

  ''' <summary>
  ''' MouseMove is raised again and again while the pointer moves over r23, so DoBoardMouseMove runs
  ''' many times per gesture; the raw MouseEventArgs, with Button and Location, are passed on
  ''' untouched.
  ''' </summary>
  Private Sub r23_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles r23.MouseMove

    Call DoBoardMouseMove(sender, e)

  End Sub 'r23 MouseMove event

  ''' <summary>
  ''' MouseDown reports which button was pressed and where, relative to r23's top-left corner; the
  ''' handler forwards it unchanged so the shared routine decides what a press means.
  ''' </summary>
  Private Sub r23_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles r23.MouseDown

    Call DoBoardMouseDown(sender, e)

  End Sub 'r23 MouseDown event

  ''' <summary>
  ''' MouseEnter supplies plain EventArgs with no coordinates and fires each time the pointer
  ''' crosses into r23's bounds.
  ''' </summary>
  Private Sub r23MouseEnter(sender As System.Object, e As System.EventArgs) Handles r23.MouseEnter

    Call DoBoardMouseEnter(sender, e)

  End Sub 'r23 MouseEntger event

  ''' <summary>
  ''' p23 is wired the same way as r23: each of its five events calls the matching shared routine,
  ''' so the two behave alike unless those routines tell them apart through sender.
  ''' </summary>
  Private Sub p23_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles p23.DragEnter

    Dim route As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragEnter(sender, e, route)

  End Sub 'p23 DragEnter event

  ''' <summary>
  ''' DragEventArgs is an object, so any Effect that DoBoardDragDrop sets on e is seen by Windows
  ''' Forms, which reports the final effect back to the DoDragDrop call that began the drag.
  ''' </summary>
  Private Sub p23_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles p23.DragDrop
    Dim image As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
    Dim destination As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragDrop(sender, e, image, destination)

  End Sub 'p23 DragDrop event

  Private Sub p23_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles p23.MouseMove

    Call DoBoardMouseMove(sender, e)

  End Sub 'p23 MouseMove event

  Private Sub p23_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles p23.MouseDown

    Call DoBoardMouseDown(sender, e)

  End Sub 'p23 MouseDown event

  Private Sub p23MouseEnter(sender As System.Object, e As System.EventArgs) Handles p23.MouseEnter

    Call DoBoardMouseEnter(sender, e)

  End Sub 'p23 MouseEntger event

  ''' <summary>
  ''' The Handles clause binds to the control field c11 when the form is built, so renaming the
  ''' control means updating all five Handles c11 clauses in this region.
  ''' </summary>
  Private Sub c11_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles c11.DragEnter
    Dim route As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragEnter(sender, e, route)

  End Sub 'c11 DragEnter event

  ''' <summary>
  ''' Besides sender, the typed destination is passed explicitly; for these handlers it is always
  ''' the same object as sender, only already cast.
  ''' </summary>
  Private Sub c11_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles c11.DragDrop
    Dim image As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
    Dim destination As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragDrop(sender, e, image, destination)

  End Sub 'c11 DragDrop event

  Private Sub c11_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles c11.MouseMove

    Call DoBoardMouseMove(sender, e)

  End Sub 'c11 MouseMove event

  Private Sub c11_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles c11.MouseDown

    Call DoBoardMouseDown(sender, e)

  End Sub 'c11 MouseDown event

  Private Sub c11MouseEnter(sender As System.Object, e As System.EventArgs) Handles c11.MouseEnter

    Call DoBoardMouseEnter(sender, e)

  End Sub 'c11 MouseEntger event

  ''' <summary>
  ''' The c11 and c12 handlers come before those for c6 to c10; position has no effect, because each
  ''' method is bound by its Handles clause and not by where it stands.
  ''' </summary>
  Private Sub c12_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles c12.DragEnter
    Dim route As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragEnter(sender, e, route)

  End Sub 'c12 DragEnter event

  Private Sub c12_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles c12.DragDrop
    Dim image As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
    Dim destination As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragDrop(sender, e, image, destination)

  End Sub 'c12 DragDrop event

  Private Sub c12_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles c12.MouseMove

    Call DoBoardMouseMove(sender, e)

  End Sub 'c12 MouseMove event

  Private Sub c12_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles c12.MouseDown

    Call DoBoardMouseDown(sender, e)

  End Sub 'c12 MouseDown event

  Private Sub c12MouseEnter(sender As System.Object, e As System.EventArgs) Handles c12.MouseEnter

    Call DoBoardMouseEnter(sender, e)

  End Sub 'c12 MouseEntger event

  Private Sub c6_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles c6.DragEnter
    Dim route As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragEnter(sender, e, route)

  End Sub 'c6 DragEnter event

  Private Sub c6_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles c6.DragDrop
    Dim image As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
    Dim destination As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragDrop(sender, e, image, destination)

  End Sub 'c6 DragDrop event

  Private Sub c6_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles c6.MouseMove

    Call DoBoardMouseMove(sender, e)

  End Sub 'c6 MouseMove event

  Private Sub c6_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles c6.MouseDown

    Call DoBoardMouseDown(sender, e)

  End Sub 'c6 MouseDown event

  ''' <summary>
  ''' This name lacks the underscore used by c6's other handlers; Visual Basic binds by the Handles
  ''' clause, so the method name itself does not matter.
  ''' </summary>
  Private Sub c6MouseEnter(sender As System.Object, e As System.EventArgs) Handles c6.MouseEnter

    Call DoBoardMouseEnter(sender, e)

  End Sub 'c6 MouseEntger event

  Private Sub c7_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles c7.DragEnter
    Dim route As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragEnter(sender, e, route)

  End Sub 'c7 DragEnter event

  Private Sub c7_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles c7.DragDrop
    Dim image As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
    Dim destination As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragDrop(sender, e, image, destination)

  End Sub 'c7 DragDrop event

  Private Sub c7_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles c7.MouseMove

    Call DoBoardMouseMove(sender, e)

  End Sub 'c7 MouseMove event

  Private Sub c7_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles c7.MouseDown

    Call DoBoardMouseDown(sender, e)

  End Sub 'c7 MouseDown event

  Private Sub c7MouseEnter(sender As System.Object, e As System.EventArgs) Handles c7.MouseEnter

    Call DoBoardMouseEnter(sender, e)

  End Sub 'c7 MouseEntger event

  Private Sub c8_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles c8.DragEnter
    Dim route As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragEnter(sender, e, route)

  End Sub 'c8 DragEnter event

  Private Sub c8_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles c8.DragDrop
    ' The cast on e.Data happens before DoBoardDragDrop is called, so the routine receives a
    ' PictureBox or Nothing; any other object stored under that format makes CType throw here,
    ' before the routine runs.
    Dim image As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
    Dim destination As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragDrop(sender, e, image, destination)

  End Sub 'c8 DragDrop event

  Private Sub c8_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles c8.MouseMove

    Call DoBoardMouseMove(sender, e)

  End Sub 'c8 MouseMove event

  Private Sub c8_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles c8.MouseDown

    Call DoBoardMouseDown(sender, e)

  End Sub 'c8 MouseDown event

  Private Sub c8MouseEnter(sender As System.Object, e As System.EventArgs) Handles c8.MouseEnter

    Call DoBoardMouseEnter(sender, e)

  End Sub 'c8 MouseEntger event

  Private Sub c9_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles c9.DragEnter
    Dim route As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragEnter(sender, e, route)

  End Sub 'c9 DragEnter event

  ''' <summary>
  ''' Nothing in this handler catches exceptions, so an error thrown inside DoBoardDragDrop surfaces
  ''' from c9's drop event on the UI thread.
  ''' </summary>
  Private Sub c9_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles c9.DragDrop
    Dim image As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
    Dim destination As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragDrop(sender, e, image, destination)

  End Sub 'c9 DragDrop event

  Private Sub c9_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles c9.MouseMove

    Call DoBoardMouseMove(sender, e)

  End Sub 'c9 MouseMove event

  Private Sub c9_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles c9.MouseDown

    Call DoBoardMouseDown(sender, e)

  End Sub 'c9 MouseDown event

  Private Sub c9MouseEnter(sender As System.Object, e As System.EventArgs) Handles c9.MouseEnter

    Call DoBoardMouseEnter(sender, e)

  End Sub 'c9 MouseEntger event

  Private Sub c10_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles c10.DragEnter
    Dim route As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragEnter(sender, e, route)

  End Sub 'c10 DragEnter event

  Private Sub c10_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles c10.DragDrop
    Dim image As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
    Dim destination As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragDrop(sender, e, image, destination)

  End Sub 'c10 DragDrop event

  Private Sub c10_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles c10.MouseMove

    Call DoBoardMouseMove(sender, e)

  End Sub 'c10 MouseMove event

  ''' <summary>
  ''' A press on c10 can start a drag only through DoBoardMouseDown, since none of the handlers in
  ''' this region calls DoDragDrop itself.
  ''' </summary>
  Private Sub c10_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles c10.MouseDown

    Call DoBoardMouseDown(sender, e)

  End Sub 'c10 MouseDown event

  Private Sub c10MouseEnter(sender As System.Object, e As System.EventArgs) Handles c10.MouseEnter

    Call DoBoardMouseEnter(sender, e)

  End Sub 'c10 MouseEntger event

  ''' <summary>
  ''' red_home1 to red_home7 use the same five-way forwarding as r23, p23 and c6 to c12. A drop on
  ''' one of them reaches the same DoBoardDragDrop as a drop on c6, and any difference in treatment
  ''' has to come from the destination passed in.
  ''' </summary>
  Private Sub red_home1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles red_home1.DragEnter
    Dim route As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragEnter(sender, e, route)

  End Sub 'r_home1 DragEnter event

  ''' <summary>
  ''' The closing labels read r_home1, but the events bound here are those of red_home1.
  ''' </summary>
  Private Sub red_home1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles red_home1.DragDrop
    Dim image As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
    Dim destination As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragDrop(sender, e, image, destination)

  End Sub 'r_home1 DragDrop event

  Private Sub red_home1_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles red_home1.MouseMove

    Call DoBoardMouseMove(sender, e)

  End Sub 'r_home1 MouseMove event

  ''' <summary>
  ''' e.Button tells left from right presses; because the raw args are forwarded, any filtering by
  ''' button has to happen inside DoBoardMouseDown.
  ''' </summary>
  Private Sub red_home1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles red_home1.MouseDown

    Call DoBoardMouseDown(sender, e)

  End Sub 'r_home1 MouseDown event

  Private Sub red_home1MouseEnter(sender As System.Object, e As System.EventArgs) Handles red_home1.MouseEnter

    Call DoBoardMouseEnter(sender, e)

  End Sub 'r_home1 MouseEnter event

  ''' <summary>
  ''' route and sender both refer to red_home2 here; the local name route is used in every DragEnter
  ''' handler, whichever control raised it.
  ''' </summary>
  Private Sub red_home2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles red_home2.DragEnter
    Dim route As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragEnter(sender, e, route)

  End Sub 'r_home2 DragEnter event

  Private Sub red_home2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles red_home2.DragDrop
    Dim image As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
    Dim destination As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragDrop(sender, e, image, destination)

  End Sub 'r_home2 DragDrop event

  Private Sub red_home2_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles red_home2.MouseMove

    Call DoBoardMouseMove(sender, e)

  End Sub 'r_home2 MouseMove event

  Private Sub red_home2_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles red_home2.MouseDown

    Call DoBoardMouseDown(sender, e)

  End Sub 'r_home2 MouseDown event

  Private Sub red_home2MouseEnter(sender As System.Object, e As System.EventArgs) Handles red_home2.MouseEnter

    Call DoBoardMouseEnter(sender, e)

  End Sub 'r_home2 MouseEnter event

  Private Sub red_home3_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles red_home3.DragEnter
    Dim route As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragEnter(sender, e, route)

  End Sub 'r_home3 DragEnter event

  Private Sub red_home3_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles red_home3.DragDrop
    Dim image As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
    Dim destination As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragDrop(sender, e, image, destination)

  End Sub 'r_home3 DragDrop event

  Private Sub red_home3_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles red_home3.MouseMove

    Call DoBoardMouseMove(sender, e)

  End Sub 'r_home3 MouseMove event

  Private Sub red_home3_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles red_home3.MouseDown

    Call DoBoardMouseDown(sender, e)

  End Sub 'r_home3 MouseDown event

  Private Sub red_home3MouseEnter(sender As System.Object, e As System.EventArgs) Handles red_home3.MouseEnter

    Call DoBoardMouseEnter(sender, e)

  End Sub 'r_home3 MouseEnter event

  Private Sub red_home4_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles red_home4.DragEnter
    Dim route As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragEnter(sender, e, route)

  End Sub 'r_home4 DragEnter event

  Private Sub red_home4_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles red_home4.DragDrop
    Dim image As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
    Dim destination As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragDrop(sender, e, image, destination)

  End Sub 'r_home4 DragDrop event

  Private Sub red_home4_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles red_home4.MouseMove

    Call DoBoardMouseMove(sender, e)

  End Sub 'r_home4 MouseMove event

  Private Sub red_home4_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles red_home4.MouseDown

    Call DoBoardMouseDown(sender, e)

  End Sub 'r_home4 MouseDown event

  Private Sub red_home4MouseEnter(sender As System.Object, e As System.EventArgs) Handles red_home4.MouseEnter

    Call DoBoardMouseEnter(sender, e)

  End Sub 'r_home4 MouseEnter event

  Private Sub red_home5_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles red_home5.DragEnter
    Dim route As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragEnter(sender, e, route)

  End Sub 'r_home5 DragEnter event

  Private Sub red_home5_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles red_home5.DragDrop
    Dim image As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
    Dim destination As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragDrop(sender, e, image, destination)

  End Sub 'r_home5 DragDrop event

  Private Sub red_home5_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles red_home5.MouseMove

    Call DoBoardMouseMove(sender, e)

  End Sub 'r_home5 MouseMove event

  Private Sub red_home5_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles red_home5.MouseDown

    Call DoBoardMouseDown(sender, e)

  End Sub 'r_home5 MouseDown event

  Private Sub red_home5MouseEnter(sender As System.Object, e As System.EventArgs) Handles red_home5.MouseEnter

    Call DoBoardMouseEnter(sender, e)

  End Sub 'r_home5 MouseEntger event

  ''' <summary>
  ''' red_home7's handlers come before red_home6's; as with c11 and c12, the Handles clause and not
  ''' file order decides which control each one serves.
  ''' </summary>
  Private Sub red_home7_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles red_home7.DragEnter
    Dim route As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragEnter(sender, e, route)

  End Sub 'r_home7 DragEnter event

  Private Sub red_home7_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles red_home7.DragDrop
    Dim image As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
    Dim destination As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragDrop(sender, e, image, destination)

  End Sub 'r_home7 DragDrop event

  Private Sub red_home7_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles red_home7.MouseMove

    Call DoBoardMouseMove(sender, e)

  End Sub 'r_home7 MouseMove event

  Private Sub red_home7_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles red_home7.MouseDown

    Call DoBoardMouseDown(sender, e)

  End Sub 'r_home7 MouseDown event

  Private Sub red_home7MouseEnter(sender As System.Object, e As System.EventArgs) Handles red_home7.MouseEnter

    Call DoBoardMouseEnter(sender, e)

  End Sub 'r_home7 MouseEnter event

  Private Sub red_home6_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles red_home6.DragEnter
    Dim route As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragEnter(sender, e, route)

  End Sub 'r_home6 DragEnter event

  Private Sub red_home6_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles red_home6.DragDrop
    Dim image As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
    Dim destination As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragDrop(sender, e, image, destination)

  End Sub 'r_home6 DragDrop event

  Private Sub red_home6_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles red_home6.MouseMove

    Call DoBoardMouseMove(sender, e)

  End Sub 'r_home6 MouseMove event

  Private Sub red_home6_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles red_home6.MouseDown

    Call DoBoardMouseDown(sender, e)

  End Sub 'r_home6 MouseDown event

  Private Sub red_home6MouseEnter(sender As System.Object, e As System.EventArgs) Handles red_home6.MouseEnter

    Call DoBoardMouseEnter(sender, e)

  End Sub 'r_home6 MouseEntger event

  ''' <summary>
  ''' purple_home1 to purple_home3 are wired exactly like the red_home controls; their closing
  ''' labels read b_home, but the Handles clauses bind them to the purple_home controls.
  ''' </summary>
  Private Sub purple_home1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles purple_home1.DragEnter
    Dim route As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragEnter(sender, e, route)

  End Sub 'b_home1 DragEnter event

  Private Sub purple_home1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles purple_home1.DragDrop
    Dim image As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
    Dim destination As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragDrop(sender, e, image, destination)

  End Sub 'b_home1 DragDrop event

  Private Sub purple_home1_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles purple_home1.MouseMove

    Call DoBoardMouseMove(sender, e)

  End Sub 'b_home1 MouseMove event

  Private Sub purple_home1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles purple_home1.MouseDown

    Call DoBoardMouseDown(sender, e)

  End Sub 'b_home1 MouseDown event

  Private Sub purple_home1MouseEnter(sender As System.Object, e As System.EventArgs) Handles purple_home1.MouseEnter

    Call DoBoardMouseEnter(sender, e)

  End Sub 'b_home1 MouseEntger event

  Private Sub purple_home2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles purple_home2.DragEnter
    Dim route As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragEnter(sender, e, route)

  End Sub 'b_home2 DragEnter event

  Private Sub purple_home2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles purple_home2.DragDrop
    Dim image As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
    Dim destination As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragDrop(sender, e, image, destination)

  End Sub 'b_home2 DragDrop event

  Private Sub purple_home2_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles purple_home2.MouseMove

    Call DoBoardMouseMove(sender, e)

  End Sub 'b_home2 MouseMove event

  Private Sub purple_home2_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles purple_home2.MouseDown

    Call DoBoardMouseDown(sender, e)

  End Sub 'b_home2 MouseDown event

  Private Sub purple_home2MouseEnter(sender As System.Object, e As System.EventArgs) Handles purple_home2.MouseEnter

    Call DoBoardMouseEnter(sender, e)

  End Sub 'b_home2 MouseEnter event

  ''' <summary>
  ''' Like every DragEnter handler here, this one returns nothing and only hands over e; Windows
  ''' Forms reads e.Effect after the call to choose the feedback cursor shown over purple_home3.
  ''' </summary>
  Private Sub purple_home3_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles purple_home3.DragEnter
    Dim route As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragEnter(sender, e, route)

  End Sub 'b_home3 DragEnter event

  Private Sub purple_home3_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles purple_home3.DragDrop
    Dim image As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
    Dim destination As PictureBox = CType(sender, PictureBox)

    Call DoBoardDragDrop(sender, e, image, destination)

  End Sub 'b_home3 DragDrop event

  ''' <summary>
  ''' Because every MouseMove is sent to one routine, the sender argument is the only thing telling
  ''' DoBoardMouseMove which of the nineteen controls the pointer is over.
  ''' </summary>
  Private Sub purple_home3_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles purple_home3.MouseMove

    Call DoBoardMouseMove(sender, e)

  End Sub 'b_home3 MouseMove event

  Private Sub purple_home3_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles purple_home3.MouseDown

    Call DoBoardMouseDown(sender, e)

  End Sub 'b_home3 MouseDown event

  ''' <summary>
  ''' This is the last handler in the region. Supporting another picture box means adding a control
  ''' field and a block of five handlers shaped like these, each with its own Handles clause.
  ''' </summary>
  Private Sub purple_home3MouseEnter(sender As System.Object, e As System.EventArgs) Handles purple_home3.MouseEnter

    Call DoBoardMouseEnter(sender, e)

  End Sub 'b_home3 MouseEntger event

#End Region 'mouse and paint events

End Class
