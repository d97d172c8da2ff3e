' Works out the primary screen's resolution family once at load, then on every resize moves the
' controls by scaling fixed coordinates drawn for a base layout. Each on-screen button is a pair
' of picture boxes at the same point: mouse-down shows the pressed image and hides the normal one,
' and mouse-up swaps them back and then acts by exiting, showing a panel, or opening Form2. The
' public field tipo is set just before Form2 is shown modally, so it holds the code of the button
' last released. Resize depends on riso having been set by Load; if riso is empty, neither layout
' case runs.
Namespace knots
Public Class Form1
    ''' <summary>
    ''' Set only in Form1_Load: "bassa" for 240x320 or 480x640 screens and "alta" for 240x400 or
    ''' 480x800, in either orientation; any other resolution leaves it Nothing.
    ''' </summary>
    Public riso As String
    ''' <summary>
    ''' Takes "1" through "6" from the button handlers below, and is public so code outside this
    ''' form can read it.
    ''' </summary>
    Public tipo As String
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'SCHERMO BASSO
        If Screen.PrimaryScreen.Bounds.Height = 320 And Screen.PrimaryScreen.Bounds.Width = 240 Or _
           Screen.PrimaryScreen.Bounds.Height = 240 And Screen.PrimaryScreen.Bounds.Width = 320 Then
            ' And binds tighter than Or in VB, so each test reads as (height 320 and width 240) or
            ' (height 240 and width 320), which accepts both orientations.
            riso = "bassa"
        End If
        ' 480x640 has the same shape as 240x320 at twice the size, so it joins the same family;
        ' the scale factors in Form1_Resize absorb the doubling.
        If Screen.PrimaryScreen.Bounds.Height = 640 And Screen.PrimaryScreen.Bounds.Width = 480 Or _
           Screen.PrimaryScreen.Bounds.Height = 480 And Screen.PrimaryScreen.Bounds.Width = 640 Then
            riso = "bassa"
        End If

        'SCHERMO ALTO
        If Screen.PrimaryScreen.Bounds.Height = 400 And Screen.PrimaryScreen.Bounds.Width = 240 Or _
           Screen.PrimaryScreen.Bounds.Height = 240 And Screen.PrimaryScreen.Bounds.Width = 400 Then
            ' 240x400 is a taller shape than 240x320, so it needs its own set of base coordinates.
            riso = "alta"
        End If
        If Screen.PrimaryScreen.Bounds.Height = 800 And Screen.PrimaryScreen.Bounds.Width = 480 Or _
           Screen.PrimaryScreen.Bounds.Height = 480 And Screen.PrimaryScreen.Bounds.Width = 800 Then
            riso = "alta"
        End If

        ' Every panel fills the form, so they stack over the whole client area and only their
        ' Visible flags decide which one is seen.
        Panel1.Dock = DockStyle.Fill
        Panel2.Dock = DockStyle.Fill
        Panel3.Dock = DockStyle.Fill

    End Sub

    ''' <summary>
    ''' Positions come from base coordinates multiplied by the ratio of the current form size to the
    ''' base screen size for that family and orientation.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Dim rapp_x1 As Double
        Dim rapp_y1 As Double
        Dim rapp_y2 As Double
        Dim rapp_x2 As Double

        ' If riso is Nothing, no case matches and no control is moved.
        Select Case riso
            Case Is = "bassa"
                'SCHERMO QVGA

                rapp_x1 = Me.Width() / 240
                ' Example: a 480x640 form gives rapp_x1 = 480/240 = 2 and rapp_y1 = 640/320 = 2,
                ' so Titolo's base point (64, 3) becomes (128, 6); each product is converted to
                ' Integer by rounding.
                rapp_y1 = Me.Height() / 320
                ' Landscape uses a 320x240 base.
                rapp_x2 = Me.Width() / 320
                ' The landscape factors are used only for Label5 in the Else branch.
                rapp_y2 = Me.Height() / 240

                ' Orientation comes from the screen bounds, not the form size, so a form that is
                ' not full screen still takes the layout of the screen's orientation.
                If Screen.PrimaryScreen.Bounds.Height > Screen.PrimaryScreen.Bounds.Width Then
                    ' Panel2 is hidden in portrait and shown in landscape below, so it serves only
                    ' the landscape view.
                    Panel2.Visible = False
                    Titolo.Location = New Point(64 * rapp_x1, 3 * rapp_y1)
                    PictureBox1.Location = New Point(0 * rapp_x1, 290 * rapp_y1)
                    ' The pressed and normal images of a button share one point, so swapping their
                    ' visibility looks like a single button changing state.
                    PictureBox2.Location = New Point(0 * rapp_x1, 290 * rapp_y1)
                    PictureBox3.Location = New Point(190 * rapp_x1, 290 * rapp_y1)
                    PictureBox4.Location = New Point(190 * rapp_x1, 290 * rapp_y1)
                    PictureBox5.Location = New Point(50 * rapp_x1, 290 * rapp_y1)
                    PictureBox7.Location = New Point(70 * rapp_x1, 60 * rapp_y1)
                    PictureBox8.Location = New Point(70 * rapp_x1, 60 * rapp_y1)
                    PictureBox9.Location = New Point(70 * rapp_x1, 85 * rapp_y1)
                    PictureBox10.Location = New Point(70 * rapp_x1, 85 * rapp_y1)
                    PictureBox11.Location = New Point(70 * rapp_x1, 110 * rapp_y1)
                    PictureBox12.Location = New Point(70 * rapp_x1, 110 * rapp_y1)
                    PictureBox13.Location = New Point(70 * rapp_x1, 135 * rapp_y1)
                    PictureBox14.Location = New Point(70 * rapp_x1, 135 * rapp_y1)
                    PictureBox15.Location = New Point(70 * rapp_x1, 160 * rapp_y1)
                    PictureBox16.Location = New Point(70 * rapp_x1, 160 * rapp_y1)
                    PictureBox17.Location = New Point(70 * rapp_x1, 185 * rapp_y1)
                    PictureBox18.Location = New Point(70 * rapp_x1, 185 * rapp_y1)
                    PictureBox19.Location = New Point(70 * rapp_x1, 210 * rapp_y1)
                    PictureBox20.Location = New Point(70 * rapp_x1, 210 * rapp_y1)
                    ' PictureBox6 is placed on the same point as Titolo.
                    PictureBox6.Location = New Point(64 * rapp_x1, 3 * rapp_y1)
                    Label1.Location = New Point(70 * rapp_x1, 60 * rapp_y1)
                    Label2.Location = New Point(17 * rapp_x1, 95 * rapp_y1)
                    Label3.Location = New Point(55 * rapp_x1, 139 * rapp_y1)
                    Label4.Location = New Point(17 * rapp_x1, 214 * rapp_y1)
                    Label6.Location = New Point(39 * rapp_x1, 12 * rapp_y1)
                    TextBox1.Location = New Point(0 * rapp_x1, 35 * rapp_y1)
                    PictureBox23.Location = New Point(0 * rapp_x1, 290 * rapp_y1)
                    PictureBox24.Location = New Point(145 * rapp_x1, 290 * rapp_y1)
                    PictureBox21.Location = New Point(95 * rapp_x1, 290 * rapp_y1)
                    PictureBox22.Location = New Point(95 * rapp_x1, 290 * rapp_y1)
                Else
                    ' In landscape only Label5 moves; every other control keeps the position set
                    ' by the last portrait layout, or its designer position.
                    Label5.Location = New Point(46 * rapp_x2, 110 * rapp_y2)
                    Panel2.Visible = True
                End If

            Case Is = "alta"

                'SCHERMO VGA

                rapp_x1 = Me.Width() / 240
                ' Example: a 480x800 form gives rapp_x1 = 2 and rapp_y1 = 2, so the bottom row at
                ' base y 370 lands at 740.
                rapp_y1 = Me.Height() / 400
                rapp_x2 = Me.Width() / 400
                rapp_y2 = Me.Height() / 240

                If Screen.PrimaryScreen.Bounds.Height > Screen.PrimaryScreen.Bounds.Width Then
                    Panel2.Visible = False
                    ' Only this family resizes Sfondo; in the "bassa" case its height is left
                    ' unchanged.
                    Sfondo.Height = 370 * rapp_y1
                    Titolo.Location = New Point(64 * rapp_x1, 20 * rapp_y1)
                    PictureBox1.Location = New Point(0 * rapp_x1, 370 * rapp_y1)
                    PictureBox2.Location = New Point(0 * rapp_x1, 370 * rapp_y1)
                    PictureBox3.Location = New Point(190 * rapp_x1, 370 * rapp_y1)
                    PictureBox4.Location = New Point(190 * rapp_x1, 370 * rapp_y1)
                    PictureBox5.Location = New Point(50 * rapp_x1, 370 * rapp_y1)
                    PictureBox7.Location = New Point(70 * rapp_x1, 80 * rapp_y1)
                    PictureBox8.Location = New Point(70 * rapp_x1, 80 * rapp_y1)
                    PictureBox9.Location = New Point(70 * rapp_x1, 110 * rapp_y1)
                    PictureBox10.Location = New Point(70 * rapp_x1, 110 * rapp_y1)
                    PictureBox11.Location = New Point(70 * rapp_x1, 140 * rapp_y1)
                    PictureBox12.Location = New Point(70 * rapp_x1, 140 * rapp_y1)
                    PictureBox13.Location = New Point(70 * rapp_x1, 170 * rapp_y1)
                    PictureBox14.Location = New Point(70 * rapp_x1, 170 * rapp_y1)
                    PictureBox15.Location = New Point(70 * rapp_x1, 200 * rapp_y1)
                    PictureBox16.Location = New Point(70 * rapp_x1, 200 * rapp_y1)
                    PictureBox17.Location = New Point(70 * rapp_x1, 230 * rapp_y1)
                    PictureBox18.Location = New Point(70 * rapp_x1, 230 * rapp_y1)
                    PictureBox19.Location = New Point(70 * rapp_x1, 260 * rapp_y1)
                    PictureBox20.Location = New Point(70 * rapp_x1, 260 * rapp_y1)
                    PictureBox6.Location = New Point(64 * rapp_x1, 20 * rapp_y1)
                    Label1.Location = New Point(70 * rapp_x1, 84 * rapp_y1)
                    Label2.Location = New Point(17 * rapp_x1, 131 * rapp_y1)
                    Label3.Location = New Point(55 * rapp_x1, 189 * rapp_y1)
                    Label4.Location = New Point(17 * rapp_x1, 288 * rapp_y1)
                    Label6.Location = New Point(39 * rapp_x1, 26 * rapp_y1)
                    ' TextBox1 spans base y 69 to 69 + 296 = 365, which ends just above the bottom
                    ' button row at 370.
                    TextBox1.Height = 296 * rapp_y1
                    TextBox1.Location = New Point(0 * rapp_x1, 69 * rapp_y1)
                    PictureBox23.Location = New Point(0 * rapp_x1, 370 * rapp_y1)
                    PictureBox24.Location = New Point(145 * rapp_x1, 370 * rapp_y1)
                    PictureBox21.Location = New Point(95 * rapp_x1, 370 * rapp_y1)
                    PictureBox22.Location = New Point(95 * rapp_x1, 370 * rapp_y1)
                Else
                    ' The landscape Label5 x is 86 here against 46 for "bassa", on a base 400 wide
                    ' instead of 320.
                    Label5.Location = New Point(86 * rapp_x2, 110 * rapp_y2)
                    Panel2.Visible = True
                End If

        End Select


    End Sub

    ''' <summary>
    ''' The pressed image is shown before the normal one is hidden.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        PictureBox2.Visible = True
        PictureBox1.Visible = False
    End Sub

    ''' <summary>
    ''' The images are restored before Application.Exit, which closes all of the application's
    ''' forms.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        PictureBox2.Visible = False
        PictureBox1.Visible = True
        Application.Exit()
    End Sub

    Private Sub PictureBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseDown
        PictureBox4.Visible = True
        PictureBox3.Visible = False
    End Sub

    ''' <summary>
    ''' Panel1 stays visible until one of the click handlers further down hides it.
    ''' </summary>
    Private Sub PictureBox3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseUp
        PictureBox4.Visible = False
        PictureBox3.Visible = True
        Panel1.Visible = True
    End Sub

    Private Sub PictureBox7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseDown
        PictureBox8.Visible = True
        PictureBox7.Visible = False
    End Sub

    ''' <summary>
    ''' tipo must be assigned before ShowDialog, because ShowDialog blocks until Form2 closes; the
    ''' same order holds for codes "2" through "6" below.
    ''' </summary>
    Private Sub PictureBox7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseUp
        PictureBox8.Visible = False
        PictureBox7.Visible = True
        tipo = "1"
        Form2.ShowDialog()
    End Sub

    Private Sub PictureBox9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox9.MouseDown
        PictureBox10.Visible = True
        PictureBox9.Visible = False
    End Sub

    Private Sub PictureBox9_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox9.MouseUp
        PictureBox10.Visible = False
        PictureBox9.Visible = True
        tipo = "2"
        Form2.ShowDialog()
    End Sub

    Private Sub PictureBox11_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox11.MouseDown
        PictureBox12.Visible = True
        PictureBox11.Visible = False
    End Sub

    Private Sub PictureBox11_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox11.MouseUp
        PictureBox12.Visible = False
        PictureBox11.Visible = True
        tipo = "3"
        Form2.ShowDialog()
    End Sub

    Private Sub PictureBox13_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox13.MouseDown
        PictureBox14.Visible = True
        PictureBox13.Visible = False
    End Sub

    Private Sub PictureBox13_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox13.MouseUp
        PictureBox14.Visible = False
        PictureBox13.Visible = True
        tipo = "4"
        Form2.ShowDialog()
    End Sub

    Private Sub PictureBox15_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox15.MouseDown
        PictureBox16.Visible = True
        PictureBox15.Visible = False
    End Sub

    Private Sub PictureBox15_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox15.MouseUp
        PictureBox16.Visible = False
        PictureBox15.Visible = True
        tipo = "5"
        Form2.ShowDialog()
    End Sub


    Private Sub PictureBox17_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox17.MouseDown
        PictureBox18.Visible = True
        PictureBox17.Visible = False
    End Sub

    Private Sub PictureBox17_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox17.MouseUp
        PictureBox18.Visible = False
        PictureBox17.Visible = True
        tipo = "6"
        Form2.ShowDialog()
    End Sub

    Private Sub PictureBox19_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox19.MouseDown
        PictureBox20.Visible = True
        PictureBox19.Visible = False
    End Sub

    ''' <summary>
    ''' Panel3 stays on top until PictureBox22 is released.
    ''' </summary>
    Private Sub PictureBox19_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox19.MouseUp
        PictureBox20.Visible = False
        PictureBox19.Visible = True
        Panel3.Visible = True
    End Sub

    ''' <summary>
    ''' A click on Panel1 itself, PictureBox6 or Label1 through Label4 hides Panel1 and shows the
    ''' view beneath it again.
    ''' </summary>
    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click
        Panel1.Visible = False
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Panel1.Visible = False
    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        Panel1.Visible = False
    End Sub

    Private Sub Label2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.Click
        Panel1.Visible = False
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        Panel1.Visible = False
    End Sub

    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click
        Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' In this pair the roles are reversed: PictureBox22 is the normal image and PictureBox21 the
    ''' pressed one.
    ''' </summary>
    Private Sub PictureBox22_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox22.MouseDown
        PictureBox21.Visible = True
        PictureBox22.Visible = False
    End Sub

    ''' <summary>
    ''' Restoring PictureBox22 before hiding Panel3 keeps the button in its normal state the next
    ''' time Panel3 is shown.
    ''' </summary>
    Private Sub PictureBox22_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox22.MouseUp
        PictureBox21.Visible = False
        PictureBox22.Visible = True
        Panel3.Visible = False
    End Sub
End Class
End Namespace
