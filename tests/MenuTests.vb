''' <summary>
''' The menu, Form1. The Screen trait names the Xvfb screen that run.sh gives a test.
''' </summary>
Public Class MenuTests
    ''' <summary>
    ''' The low 240x320 grid scales design coordinates by Width/240 and Height/320. PictureBox3's
    ''' (190, 290) lands at exactly that point on a 240x320 form.
    ''' </summary>
    <Fact, Trait("Screen", "240x320")>
    Public Sub StartShowsTheMenuOverTheScreenLaidOutForTheLowScreen()
        RunProgram(Sub(shown)
                       Assert.Same(Menu, shown)
                       ' WhileShown waited for this, so the menu fills the screen before any
                       ' check.
                       Assert.Equal(Screen.PrimaryScreen.Bounds.Size, Menu.ClientSize)
                       Assert.Equal("bassa", Menu.riso)
                       Assert.Equal(New Point(CInt(190 * Menu.Width / 240), CInt(290 * Menu.Height / 320)), Menu.PictureBox3.Location)
                       ' Panel2 shows only on the landscape screen.
                       Assert.False(Menu.Panel2.Visible)
                   End Sub)
    End Sub

    ''' <summary>
    ''' Each category is opened from the menu in turn. Its list is recorded under the tipo the
    ''' button set, and the list is then closed with Button1.
    ''' </summary>
    <Fact, Trait("Screen", "240x320")>
    Public Sub EachCategoryButtonListsItsKnotsAndTheCloseButtonGoesBack()
        Dim categories As New Dictionary(Of String, String())
        RunProgram(Sub(shown)
                       For Each button In CategoryButtons
                           OpenCategory(button, Sub()
                                                    ' Keying by tipo rather than by button shows which
                                                    ' category value each button actually set.
                                                    categories(Menu.tipo) = KnotList.ListBox1.Items.Cast(Of String)().ToArray()
                                                    Click(KnotList.Button1)
                                                    Assert.False(KnotList.Visible)
                                                End Sub)
                           ' Closing the list returns to the menu, which is still shown.
                           Assert.True(Menu.Visible)
                       Next
                   End Sub)
        ' Taken in CategoryButtons order, the buttons set tipo "1" through "6".
        Assert.Equal({"1", "2", "3", "4", "5", "6"}, categories.Keys)
        Assert.Equal({"Figure eight knot", "Slipped eight knot", "Heaving line knot", "Multifold over knot"}, categories("1"))
        Assert.Equal({"Clove hitch 1", "Clove hitch 2", "Clove hitch 3", "Double hitch", "Blackwall hitch", "Slippery hitch", "Anchor bend", "Tautline hitch"}, categories("2"))
        Assert.Equal({"Bowline", "Portuguese bowline", "Bowline on the bight", "Crown knot", "Angler’s loop"}, categories("3"))
        Assert.Equal({"Slip knot", "Thumb knot", "Hangman’s knot", "Friction knot"}, categories("4"))
        Assert.Equal({"Bight", "Sheepshank", "Safety knot"}, categories("5"))
        Assert.Equal({"Sheet", "Reefing knot", "Rigger’s bend", "Surgeon’s knot", "Square knot", "Granny knot", "Double fisherman’s"}, categories("6"))
    End Sub

    ''' <summary>
    ''' PictureBox3 opens the about panel over the whole client area. The loop reopens it before
    ''' each part, so the panel, each of the four labels and PictureBox6 must each close it on their
    ''' own.
    ''' </summary>
    <Fact, Trait("Screen", "240x320")>
    Public Sub AboutPanelOpensOverTheFormAndATapOnItOrAnyOfItsPartsClosesIt()
        RunProgram(Sub(shown)
                       For Each part As Control In {Menu.Panel1, Menu.Label1, Menu.Label2, Menu.Label3, Menu.Label4, Menu.PictureBox6}
                           Tap(Menu.PictureBox3)
                           Assert.True(Menu.Panel1.Visible)
                           Assert.Equal(Menu.ClientSize, Menu.Panel1.Size)
                           Click(part)
                           Assert.False(Menu.Panel1.Visible, part.Name)
                       Next
                   End Sub)
    End Sub

    ''' <summary>
    ''' PictureBox19 opens the glossary panel. Its text starts with the "Bight:" entry and has a
    ''' line starting "Stringer:". PictureBox22 hides the panel again.
    ''' </summary>
    <Fact, Trait("Screen", "240x320")>
    Public Sub GlossaryOpensWithItsTextAndClosesWithItsButton()
        RunProgram(Sub(shown)
                       Tap(Menu.PictureBox19)
                       Assert.True(Menu.Panel3.Visible)
                       Assert.Contains("Bight:", Menu.TextBox1.Lines(0))
                       Assert.Contains(Menu.TextBox1.Lines, Function(line) line.StartsWith("Stringer:"))
                       Tap(Menu.PictureBox22)
                       Assert.False(Menu.Panel3.Visible)
                   End Sub)
    End Sub

    ''' <summary>
    ''' After PictureBox1, the menu is disposed and no form stays open. WhileShown then skips
    ''' closing it, and the entry point returns.
    ''' </summary>
    <Fact, Trait("Screen", "240x320")>
    Public Sub ExitButtonEndsTheProgram()
        RunProgram(Sub(shown)
                       Tap(Menu.PictureBox1)
                       Assert.True(shown.IsDisposed)
                       Assert.Empty(Application.OpenForms)
                   End Sub)
    End Sub

    ''' <summary>
    ''' Landscape still uses the "bassa" layout, with Panel2 over the client area.
    ''' </summary>
    <Fact, Trait("Screen", "320x240")>
    Public Sub LandscapeScreenShowsTheLinkPanel()
        RunProgram(Sub(shown)
                       Assert.Equal("bassa", Menu.riso)
                       Assert.True(Menu.Panel2.Visible)
                       Assert.Equal(Menu.ClientSize, Menu.Panel2.Size)
                   End Sub)
    End Sub

    ''' <summary>
    ''' On 240x400, riso is "alta". PictureBox1 and the bottom of Sfondo use y = 370 on a grid 400
    ''' high.
    ''' </summary>
    <Fact, Trait("Screen", "240x400")>
    Public Sub HighScreenLaysTheMenuOutOnTheHighGrid()
        RunProgram(Sub(shown)
                       Assert.Equal("alta", Menu.riso)
                       Assert.Equal(New Point(0, CInt(370 * Menu.Height / 400)), Menu.PictureBox1.Location)
                       Assert.Equal(CInt(370 * Menu.Height / 400), Menu.Sfondo.Height)
                   End Sub)
    End Sub

    ''' <summary>
    ''' An 800x600 screen matches no layout, so riso stays Nothing and PictureBox3 keeps its
    ''' unscaled (190, 290). If the menu never matches the screen size, WhileShown still runs the
    ''' check once its 5000 ms wait ends.
    ''' </summary>
    <Fact, Trait("Screen", "800x600")>
    Public Sub UnlistedScreenLeavesRisoUnsetAndTheDesignerLayout()
        RunProgram(Sub(shown)
                       Assert.Null(Menu.riso)
                       Assert.Equal(New Point(190, 290), Menu.PictureBox3.Location)
                   End Sub)
    End Sub
End Class
