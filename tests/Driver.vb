Imports System.Reflection

''' <summary>
''' Drives the knot guide as a user does. A press reaches a control through its own On… method,
''' and so its handlers; a check runs inside the message loop of the form that is shown.
''' </summary>
Public Module Driver
    ''' <summary>The program's default instances, the forms that it shows.</summary>
    Public ReadOnly Property Menu As knots.Form1
        Get
            Return Global.My.MyProject.Forms.Form1
        End Get
    End Property

    Public ReadOnly Property KnotList As knots.Form2
        Get
            Return Global.My.MyProject.Forms.Form2
        End Get
    End Property

    Public ReadOnly Property KnotView As knots.Form3
        Get
            Return Global.My.MyProject.Forms.Form3
        End Get
    End Property

    ''' <summary>The menu's six category buttons, in the order of tipo "1" to "6".</summary>
    Public ReadOnly Property CategoryButtons As PictureBox()
        Get
            Return {Menu.PictureBox7, Menu.PictureBox9, Menu.PictureBox11, Menu.PictureBox13, Menu.PictureBox15, Menu.PictureBox17}
        End Get
    End Property

    Public Sub Raise(ByVal target As Object, ByVal name As String, ByVal e As EventArgs)
        target.GetType().GetMethod("On" & name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {e})
    End Sub

    Public Sub Click(ByVal control As Control)
        Raise(control, "Click", EventArgs.Empty)
    End Sub

    ''' <summary>Presses and releases a picture button.</summary>
    Public Sub Tap(ByVal control As Control)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)
        Raise(control, "MouseDown", e)
        Raise(control, "MouseUp", e)
    End Sub

    ''' <summary>
    ''' Calls open, which shows a form and returns when it closes, and runs check on that form once
    ''' the window manager has spread it over the screen. The form is closed after check if it is
    ''' still open. A failure in check or in the program's handlers is thrown here.
    ''' </summary>
    Public Sub WhileShown(ByVal open As Action, ByVal check As Action(Of Form))
        Dim failure As Exception = Nothing
        Dim checked As Boolean = False
        Dim waited = Diagnostics.Stopwatch.StartNew()
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(sender, e) failure = e.Exception
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim shown = Application.OpenForms(Application.OpenForms.Count - 1)
                If shown.ClientSize <> Screen.PrimaryScreen.Bounds.Size AndAlso waited.ElapsedMilliseconds < 5000 Then
                    Return
                End If
                timer.Stop()
                checked = True
                Try
                    check(shown)
                Catch ex As Exception
                    failure = ex
                End Try
                If shown.Visible Then
                    shown.Close()
                End If
            End Sub
        AddHandler Application.ThreadException, onError
        timer.Start()
        Try
            open()
        Finally
            timer.Dispose()
            RemoveHandler Application.ThreadException, onError
        End Try
        If failure IsNot Nothing Then
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        End If
        Assert.True(checked, "no form was shown")
    End Sub

    ''' <summary>Starts the program through its entry point and runs check on the menu.</summary>
    Public Sub RunProgram(ByVal check As Action(Of Form))
        WhileShown(Sub() GetType(knots.Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}}), check)
    End Sub

    ''' <summary>Opens a category with its button in the menu and runs check on the knot list.</summary>
    Public Sub OpenCategory(ByVal button As Control, ByVal check As Action)
        WhileShown(Sub() Tap(button), Sub(shown)
                                          Assert.Same(KnotList, shown)
                                          check()
                                      End Sub)
    End Sub

    ''' <summary>Chooses a knot in the open list and runs check on Form3 showing it.</summary>
    Public Sub ChooseKnot(ByVal name As String, ByVal check As Action)
        KnotList.ListBox1.SelectedItem = name
        WhileShown(Sub() Click(KnotList.ListBox1), Sub(shown)
                                                       Assert.Same(KnotView, shown)
                                                       check()
                                                   End Sub)
    End Sub

    ''' <summary>Runs the program and shows one knot of category 1 (PictureBox7) in Form3.</summary>
    Public Sub ViewKnot(ByVal name As String, ByVal check As Action)
        RunProgram(Sub(shown) OpenCategory(Menu.PictureBox7, Sub() ChooseKnot(name, check)))
    End Sub
End Module
