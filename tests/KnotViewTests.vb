''' <summary>
''' Form3, reached as a user reaches it: menu, category 1, a knot of its list.
''' </summary>
Public Class KnotViewTests
    ''' <summary>
    ''' Each check below runs inside the message loop of the modal form opened just before it, so
    ''' menu, list and Form3 are open at once. Form2 disposes Form3 after every dialog, so each
    ''' choice meets a new Form3 whose Load has read nodo.
    ''' </summary>
    <Fact, Trait("Screen", "240x320")>
    Public Sub EveryListedKnotOpensWithItsNameDescriptionAndFirstPhoto()
        ' The names are collected so the count at the end can show that every check ran; a list
        ' that came up empty would otherwise pass silently.
        Dim opened As New List(Of String)
        RunProgram(Sub(shown)
                       For Each button In CategoryButtons
                           OpenCategory(button, Sub()
                                                    For Each name As String In KnotList.ListBox1.Items
                                                        ChooseKnot(name, Sub()
                                                                             ' nodo holds the list item itself, so a name with a
                                                                             ' typographic apostrophe must match exactly.
                                                                             Assert.Equal(name, KnotList.nodo)
                                                                             Assert.Equal(name, KnotView.Labeltit.Text)
                                                                             ' A knot has at least three photos and at most one
                                                                             ' for each of Form3's eight photo boxes.
                                                                             Assert.InRange(KnotView.foto, 3, 8)
                                                                             ' The description label must be filled with
                                                                             ' something other than "descrizione".
                                                                             Assert.NotEqual("descrizione", KnotView.Label10.Text)
                                                                             Assert.True(KnotView.PictureBox1.Visible)
                                                                             Assert.NotNull(KnotView.PictureBox1.Image)
                                                                             ' On the first photo, the back arrow (PictureBox9)
                                                                             ' is hidden and the next arrow (PictureBox10) is
                                                                             ' shown.
                                                                             Assert.False(KnotView.PictureBox9.Visible)
                                                                             Assert.True(KnotView.PictureBox10.Visible)
                                                                             opened.Add(name)
                                                                         End Sub)
                                                    Next
                                                End Sub)
                       Next
                   End Sub)
        ' 4 + 8 + 5 + 4 + 3 + 7 knots over categories "1" to "6" gives 31.
        Assert.Equal(31, opened.Count)
    End Sub

    ''' <summary>
    ''' The two cases are the shortest and longest photo runs in category 1. Each arrow click moves
    ''' one photo, and an arrow hides at its own end.
    ''' </summary>
    <Theory, Trait("Screen", "240x320")>
    <InlineData("Multifold over knot", 3)>
    <InlineData("Heaving line knot", 6)>
    Public Sub ArrowsStepThroughThePhotosAndHideAtTheEnds(ByVal name As String, ByVal photos As Integer)
        ViewKnot(name, Sub()
                           Assert.Equal(photos, KnotView.foto)
                           ' The knot opens at index 0, so click k lands on index k. With 3
                           ' photos, click 1 leaves the next arrow shown (1 < 2), and click 2
                           ' hides it.
                           For index = 1 To photos - 1
                               Click(KnotView.PictureBox10)
                               AssertShowsOnly(index)
                               Assert.True(KnotView.PictureBox9.Visible)
                               Assert.Equal(index < photos - 1, KnotView.PictureBox10.Visible)
                           Next
                           ' The forward loop ends on photos - 1, so the first back click lands on
                           ' photos - 2. With 3 photos, index 1 keeps the back arrow, and index 0
                           ' hides it.
                           For index = photos - 2 To 0 Step -1
                               Click(KnotView.PictureBox9)
                               AssertShowsOnly(index)
                               Assert.Equal(index > 0, KnotView.PictureBox9.Visible)
                               Assert.True(KnotView.PictureBox10.Visible)
                           Next
                       End Sub)
    End Sub

    ''' <summary>
    ''' Play (PictureBox11) is pressed on the second photo, to show it restarts from index 0 and
    ''' starts Timer1 at 1000 ms.
    ''' </summary>
    <Theory, Trait("Screen", "240x320")>
    <InlineData("Multifold over knot", 3)>
    <InlineData("Heaving line knot", 6)>
    Public Sub AutoPlayRestartsFromTheFirstPhotoAndStopsAtTheLast(ByVal name As String, ByVal photos As Integer)
        ViewKnot(name, Sub()
                           Click(KnotView.PictureBox10)
                           Click(KnotView.PictureBox11)
                           AssertShowsOnly(0)
                           Assert.True(KnotView.Timer1.Enabled)
                           Assert.Equal(1000, KnotView.Timer1.Interval)
                           For index = 1 To photos - 1
                               ' Raising Tick through OnTick advances one photo without waiting
                               ' the interval. With 3 photos, the tick to 1 keeps the timer on,
                               ' and the tick to 2 stops it.
                               Raise(KnotView.Timer1, "Tick", EventArgs.Empty)
                               AssertShowsOnly(index)
                               Assert.Equal(index < photos - 1, KnotView.Timer1.Enabled)
                           Next
                           Assert.False(KnotView.PictureBox10.Visible)
                           ' The next arrow reaches the last photo before the tick does.
                           Click(KnotView.PictureBox11)
                           ' After play resets to 0, photos - 1 clicks reach the last photo with
                           ' the timer still running.
                           For index = 1 To photos - 1
                               Click(KnotView.PictureBox10)
                           Next
                           ' A tick on the last photo stays there and turns the timer off.
                           Raise(KnotView.Timer1, "Tick", EventArgs.Empty)
                           AssertShowsOnly(photos - 1)
                           Assert.False(KnotView.Timer1.Enabled)
                       End Sub)
    End Sub

    ''' <summary>
    ''' The loop reopens the panel before each part, so every part is tested alone. part.Name tells
    ''' which one left it open.
    ''' </summary>
    <Fact, Trait("Screen", "240x320")>
    Public Sub DescriptionPanelShowsTheKnotAndATapOnItOrAnyLabelClosesIt()
        ViewKnot("Figure eight knot", Sub()
                                          For Each part As Control In {KnotView.Panel1, KnotView.Label9, KnotView.Label10, KnotView.Label11}
                                              ' Tap sends press and release, the events the
                                              ' description button answers to.
                                              Tap(KnotView.PictureBox3a)
                                              Assert.True(KnotView.Panel1.Visible)
                                              ' The panel covers the whole client area.
                                              Assert.Equal(KnotView.ClientSize, KnotView.Panel1.Size)
                                              Assert.Equal("Figure eight knot", KnotView.Label9.Text)
                                              Assert.StartsWith("The figure eight knot has this name", KnotView.Label10.Text)
                                              Click(part)
                                              Assert.False(KnotView.Panel1.Visible, part.Name)
                                          Next
                                      End Sub)
    End Sub

    ''' <summary>
    ''' first keeps the closed Form3, so the second choice can be shown to get a different instance.
    ''' </summary>
    <Fact, Trait("Screen", "240x320")>
    Public Sub CloseButtonGoesBackToTheListAndTheNextKnotShowsInAFreshForm3()
        RunProgram(Sub(shown)
                       OpenCategory(Menu.PictureBox7, Sub()
                                                          Dim first As knots.Form3 = Nothing
                                                          ChooseKnot("Slipped eight knot", Sub()
                                                                                               first = KnotView
                                                                                               ' PictureBox1a closes the knot view. Its dialog
                                                                                               ' returns, and Form2 then disposes it.
                                                                                               Tap(KnotView.PictureBox1a)
                                                                                               Assert.False(first.Visible)
                                                                                           End Sub)
                                                          ' Only Form3 closed; the list stays shown.
                                                          Assert.True(KnotList.Visible)
                                                          ChooseKnot("Heaving line knot", Sub()
                                                                                              Assert.NotSame(first, KnotView)
                                                                                              Assert.Equal("Heaving line knot", KnotView.Labeltit.Text)
                                                                                              ' The new Form3 loaded this knot's six photos, not
                                                                                              ' the count of the previous knot.
                                                                                              Assert.Equal(6, KnotView.foto)
                                                                                          End Sub)
                                                      End Sub)
                   End Sub)
    End Sub

    ''' <summary>
    ''' A 320x240 screen is landscape. Panel2 covers the whole knot view.
    ''' </summary>
    <Fact, Trait("Screen", "320x240")>
    Public Sub LandscapeScreenShowsTheLinkPanel()
        ViewKnot("Figure eight knot", Sub()
                                          Assert.True(KnotView.Panel2.Visible)
                                          Assert.Equal(KnotView.ClientSize, KnotView.Panel2.Size)
                                      End Sub)
    End Sub

    <Fact, Trait("Screen", "240x400")>
    Public Sub HighScreenLaysTheKnotOutOnTheHighGrid()
        ViewKnot("Figure eight knot", Sub()
                                          ' Positions are grid coordinates scaled by the form's
                                          ' size over 240x400. PictureBox1 sits at (0, 50), so on
                                          ' a form 400 high it is at y = 50.
                                          Assert.Equal(New Point(0, CInt(50 * KnotView.Height / 400)), KnotView.PictureBox1.Location)
                                          Assert.Equal(New Point(CInt(170 * KnotView.Width / 240), CInt(270 * KnotView.Height / 400)), KnotView.PictureBox10.Location)
                                      End Sub)
    End Sub

    ''' <summary>visualizza shows exactly one of the eight photo boxes: the one of index.</summary>
    Private Sub AssertShowsOnly(ByVal index As Integer)
        ' index is Form3's current photo.
        Assert.Equal(index, KnotView.index)
        Dim boxes = {KnotView.PictureBox1, KnotView.PictureBox2, KnotView.PictureBox3, KnotView.PictureBox4, KnotView.PictureBox5, KnotView.PictureBox6, KnotView.PictureBox7, KnotView.PictureBox8}
        ' The visibilities are compared in order with a sequence true only at index. Index 2
        ' expects F, F, T, F, F, F, F, F.
        Assert.Equal(Enumerable.Range(0, 8).Select(Function(i) i = index), boxes.Select(Function(box) box.Visible))
    End Sub
End Class
