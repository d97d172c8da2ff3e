' Shows one knot's tying steps as a photo slideshow with a text description, for the knot whose
' name is read from Form2.nodo. On load, a Select Case on that name fills Label10 with the
' description, sets foto to the step count and loads the step photos into PictureBox1 onward from
' files beside the assembly. The field index is the one cursor that every control shares: the
' previous and next arrows and the one-second timer all change it and then call visualizza.
' visualizza shows the matching PictureBox and hides the arrow that would leave the range.
' PictureBox3a opens Panel1 with the description, and a click on the panel or its labels hides it
' again. Resize moves the controls from fixed design coordinates picked by Form1.riso, or shows
' Panel2 instead when the primary screen is not taller than it is wide.
NameSpace knots
''' <summary>
''' The handlers share foto and index and must keep 0 &lt;= index &lt;= foto - 1. Nothing checks
''' that range directly; it holds only because the arrow that would leave it is hidden and the timer
''' stops at the last step.
''' </summary>
Public Class Form3
    ''' <summary>
    ''' Number of step photos for the chosen knot, from 3 to 6 in the cases of the Load select. No
    ''' handler here assigns it when the name matches no case.
    ''' </summary>
    Public foto As Integer
    ''' <summary>
    ''' Folder the step photos are read from, set in Load before any Bitmap is built.
    ''' GetDirectoryName returns it without a trailing separator, so each file name is joined with a
    ''' leading slash.
    ''' </summary>
    Public direc As String
    ''' <summary>
    ''' Zero-based step being shown: 0 selects PictureBox1, 1 selects PictureBox2, and so on up to 7
    ''' for PictureBox8.
    ''' </summary>
    Public index As Integer

    ''' <summary>
    ''' The only ordering need is that direc is set before the select builds any Bitmap. The knot
    ''' name is not cached here: PictureBox3a's MouseUp reads Form2.nodo again when the description
    ''' view opens.
    ''' </summary>
    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reset before the first visualizza so the form opens on step one with the previous arrow
        ' hidden.
        index = 0
        ' Runs before the select below assigns foto, so only the index-based parts of visualizza
        ' are settled here: PictureBox1 becomes the only visible step and the previous arrow is
        ' hidden.
        visualizza()

        ' The same string drives the select below, so the title and the loaded photos always name
        ' the same knot.
        Labeltit.Text = Form2.nodo
        ' Both panels fill the client area, so whichever one is made visible covers the step view.
        ' PictureBox3a shows Panel1, and Resize shows Panel2.
        Panel1.Dock = DockStyle.Fill
        Panel2.Dock = DockStyle.Fill
        ' The slideshow started by PictureBox11 advances one step per tick, so one step per
        ' second.
        Timer1.Interval = 1000

        ' Step photos are read from the folder that holds the executing assembly. Its Location is
        ' a plain path, and "/" joins it to a file name on Windows and under Mono alike.
        direc = System.IO.Path.GetDirectoryName( _
             System.Reflection.Assembly.GetExecutingAssembly().Location)
        ' The match is on the exact knot name. A name with no case leaves Label10 unchanged,
        ' leaves foto as it was and loads no photo. In each case foto equals the number of photos
        ' loaded, and each file name is a two-digit knot prefix followed by the step number. For
        ' example, Bowline uses prefix 31 and loads 311.jpg to 316.jpg into PictureBox1 to
        ' PictureBox6.
        Select Case Form2.nodo
            Case "Figure eight knot"
                Label10.Text = "The figure eight knot has this name because it appears in the coat of Savoia’s. It is also known as eight knot for its special shape. It has carried out to the rope end, with the upper circle that tightens the hitch of the knot and the bottom circle that tightens the stringer."
                foto = 4
                ' New Bitmap reads the file at once. A missing file makes the constructor throw,
                ' and the rest of this case and of Load does not run.
                PictureBox1.Image = New Bitmap(direc & "/111.jpg")
                PictureBox2.Image = New Bitmap(direc & "/112.jpg")
                PictureBox3.Image = New Bitmap(direc & "/113.jpg")
                PictureBox4.Image = New Bitmap(direc & "/114.jpg")
            Case "Slipped eight knot"
                Label10.Text = "This knot is identical to the previous one except that, executing the last passage with the stringer, forming a bight, you obtain a slipped figure eight knot."
                foto = 4
                PictureBox1.Image = New Bitmap(direc & "/121.jpg")
                PictureBox2.Image = New Bitmap(direc & "/122.jpg")
                PictureBox3.Image = New Bitmap(direc & "/123.jpg")
                PictureBox4.Image = New Bitmap(direc & "/124.jpg")
            Case "Heaving line knot"
                Label10.Text = "The heaving line knot has taken its name because it has used by the Franciscan friars to get heavy the rope surrounding the waist. It’s a decorative knot. Despite this, it is employed in seamanship, and as a stopper knot because easily loosen and as a weighting knot in the hand lines."
                ' Six steps, so PictureBox5 and PictureBox6 are filled too, and the next arrow
                ' lets index run up to 5.
                foto = 6
                PictureBox1.Image = New Bitmap(direc & "/131.jpg")
                PictureBox2.Image = New Bitmap(direc & "/132.jpg")
                PictureBox3.Image = New Bitmap(direc & "/133.jpg")
                PictureBox4.Image = New Bitmap(direc & "/134.jpg")
                PictureBox5.Image = New Bitmap(direc & "/135.jpg")
                PictureBox6.Image = New Bitmap(direc & "/136.jpg")
            Case "Multifold over knot"
                Label10.Text = "This type of knot is used in the nautical science as weighting or as a stopper knot with small diameter ropes. Unfortunately it has the defect that, if wet, it is very difficult to loosen it."
                ' Three steps only: PictureBox4 to PictureBox6 are not loaded here. visualizza
                ' never shows them, because the next arrow hides at index 2.
                foto = 3
                PictureBox1.Image = New Bitmap(direc & "/141.jpg")
                PictureBox2.Image = New Bitmap(direc & "/142.jpg")
                PictureBox3.Image = New Bitmap(direc & "/143.jpg")
            Case "Clove hitch 1"
                Label10.Text = "The clove hitch is of easy execution and it is largely employed in different fields, from mountaineering to camping and in nautical science. It is known with different names in the various fields (stake knot in camping; boatman knot in mountaineering). In the nautical science it is mostly used for the provisional mooring with ropes of small diameter. There is also the slipped clove hitch, that is a normal clove hitch to which an useful hooking is carried out for loosening the knot when the rope has suffered a strong tension; there is also the double clove hitch that has an additional bitter around the object on which we are performing the knot."
                foto = 4
                PictureBox1.Image = New Bitmap(direc & "/211.jpg")
                PictureBox2.Image = New Bitmap(direc & "/212.jpg")
                PictureBox3.Image = New Bitmap(direc & "/213.jpg")
                PictureBox4.Image = New Bitmap(direc & "/214.jpg")
            Case "Clove hitch 2"
                Label10.Text = "The clove hitch on ring is almost exclusively used in the mountaineering, in rope, since it serves for regulating the length of the rope between the mountain climber and the safety nail. In the nautical science it is not largely used because the ring, that generally is thinner than the rope, wears out; this happens for the continuous efforts which the rope is subjected; moreover the knot resistence is rather doubtful and uncertain since, without an enough catching, it could flow and accordingly loosen it."
                foto = 4
                PictureBox1.Image = New Bitmap(direc & "/221.jpg")
                PictureBox2.Image = New Bitmap(direc & "/222.jpg")
                PictureBox3.Image = New Bitmap(direc & "/223.jpg")
                PictureBox4.Image = New Bitmap(direc & "/224.jpg")
            Case "Clove hitch 3"
                Label10.Text = "The clove hitch carried out with two overlapped half hitches, is generally used in the nautical science to effect moorings of small boats to the bitt, or in the camping to fix the tent."
                foto = 6
                PictureBox1.Image = New Bitmap(direc & "/231.jpg")
                PictureBox2.Image = New Bitmap(direc & "/232.jpg")
                PictureBox3.Image = New Bitmap(direc & "/233.jpg")
                PictureBox4.Image = New Bitmap(direc & "/234.jpg")
                PictureBox5.Image = New Bitmap(direc & "/235.jpg")
                PictureBox6.Image = New Bitmap(direc & "/236.jpg")
            Case "Double hitch"
                Label10.Text = "The double hitch is the best one among the hooking knots for ropes of middle diameter, provided that the tension on the two ends is of equal intensity."
                foto = 3
                PictureBox1.Image = New Bitmap(direc & "/241.jpg")
                PictureBox2.Image = New Bitmap(direc & "/242.jpg")
                PictureBox3.Image = New Bitmap(direc & "/243.jpg")
            Case "Blackwall hitch"
                Label10.Text = "The blackwall hitch is usually carried out on a pole and on a ring; It is often used in the country to temporarily tie the animals; in the nautical science is not used so much,  asthis kind of knot is unsafe and unsure."
                foto = 3
                PictureBox1.Image = New Bitmap(direc & "/251.jpg")
                PictureBox2.Image = New Bitmap(direc & "/252.jpg")
                PictureBox3.Image = New Bitmap(direc & "/253.jpg")
            Case "Slippery hitch"
                Label10.Text = "The slippery hitch is a provisional knot that doesn't have to bear great tractions. It serves as a completion and safety for other knots. The hooking is a variation of the half hitch, and it serves for easily loosening the knot, above all when the rope is under tension. Drawing the stream, the knot automatically loosens."
                foto = 4
                PictureBox1.Image = New Bitmap(direc & "/261.jpg")
                PictureBox2.Image = New Bitmap(direc & "/262.jpg")
                PictureBox3.Image = New Bitmap(direc & "/263.jpg")
                PictureBox4.Image = New Bitmap(direc & "/264.jpg")
            Case "Anchor bend"
                Label10.Text = "The anchor bend is one of the most safe knots. This knot is often used for mooring of small boats in the quay, but above all to fix the rope to the anchor ring (ring set to the upper end of the anchor stock). For the execution of this knot ropes of small and middle diameter are used; in fact the execution with ropes of big diameter would result difficult."
                foto = 4
                PictureBox1.Image = New Bitmap(direc & "/271.jpg")
                PictureBox2.Image = New Bitmap(direc & "/272.jpg")
                PictureBox3.Image = New Bitmap(direc & "/273.jpg")
                PictureBox4.Image = New Bitmap(direc & "/274.jpg")
            Case "Tautline hitch"
                Label10.Text = "The tautline hitch, well-known also as double clove hitch, is able to tie a thin rope on a cable of big or middle diameter. This knot is largely used because it flows on the rope of greater dimensoni enabling the smallest rope to be at around 90°. As soon as such rope receives a side tensile it tightens."
                foto = 4
                PictureBox1.Image = New Bitmap(direc & "/281.jpg")
                PictureBox2.Image = New Bitmap(direc & "/282.jpg")
                PictureBox3.Image = New Bitmap(direc & "/283.jpg")
                PictureBox4.Image = New Bitmap(direc & "/284.jpg")
            Case "Bowline"
                Label10.Text = "The bowline, also called bombardier’s slipknot, it is an eyelet knot. This kind of knot can be carried out with any type of rope and, although it is also known as the knot that never skids, it can have some problems with the elastic ropes in case of low tension, load and unload cycles. It is appreciated because this is not a loop-knot but, at the same time it doesn't tighten too much and, despite it is generally very secure, it can be easily loose when the rope is wet."
                foto = 6
                PictureBox1.Image = New Bitmap(direc & "/311.jpg")
                PictureBox2.Image = New Bitmap(direc & "/312.jpg")
                PictureBox3.Image = New Bitmap(direc & "/313.jpg")
                PictureBox4.Image = New Bitmap(direc & "/314.jpg")
                PictureBox5.Image = New Bitmap(direc & "/315.jpg")
                PictureBox6.Image = New Bitmap(direc & "/316.jpg")
            Case "Portuguese bowline"
                Label10.Text = "The Portuguese bowline is also known as Portuguese eye. This knot is also known as caulking thumb and it is used for support a man. This knot serves above all for strengthening the taking on a very heavy object. A greater number of eyes guarantees a greater load tight."
                ' The only five-step case: index stops at 4, so PictureBox5 is the last step shown
                ' and PictureBox6 stays unloaded.
                foto = 5
                PictureBox1.Image = New Bitmap(direc & "/321.jpg")
                PictureBox2.Image = New Bitmap(direc & "/322.jpg")
                PictureBox3.Image = New Bitmap(direc & "/323.jpg")
                PictureBox4.Image = New Bitmap(direc & "/324.jpg")
                PictureBox5.Image = New Bitmap(direc & "/325.jpg")
            Case "Bowline on the bight"
                Label10.Text = "The bowline on the bight consists of two fixed eyes, of the same diameter, one above to the other but when they are wide apart, they can be used separately; this is an ancient knot but still used in case of a man overboard."
                foto = 6
                PictureBox1.Image = New Bitmap(direc & "/331.jpg")
                PictureBox2.Image = New Bitmap(direc & "/332.jpg")
                PictureBox3.Image = New Bitmap(direc & "/333.jpg")
                PictureBox4.Image = New Bitmap(direc & "/334.jpg")
                PictureBox5.Image = New Bitmap(direc & "/335.jpg")
                PictureBox6.Image = New Bitmap(direc & "/336.jpg")
            Case "Crown knot"
                Label10.Text = "This knot is safe but after supporting a strong tensile it is difficult to loosen; just for this defect, it is not very used even if it is a strong knot. The crown knot has two eyes and it is often used in the camping for hanging some objects."
                foto = 6
                PictureBox1.Image = New Bitmap(direc & "/341.jpg")
                PictureBox2.Image = New Bitmap(direc & "/342.jpg")
                PictureBox3.Image = New Bitmap(direc & "/343.jpg")
                PictureBox4.Image = New Bitmap(direc & "/344.jpg")
                PictureBox5.Image = New Bitmap(direc & "/345.jpg")
                PictureBox6.Image = New Bitmap(direc & "/346.jpg")
            ' This label and the others with an apostrophe use the typographic character, so
            ' Form2.nodo must carry that same character for the case to match.
            Case "Angler’s loop"
                Label10.Text = "The angler’s loop, also known as eyelet, it is a very good knot if carried out with very small diamater ropes, as synthetic twines and fishing-lines. As you can deduced by the name, this knot it is largely used by fishermen, that employ it to join the body of the fishing-line to the tip of the reed, but it is used in the camping for hanging some objects.. Being this very difficult to loosen, it is not used so much in the nautical science; moreover if it is carried out with ropes of middle and small diameter, it results a few bulky, but this kind of knot elicits a certain interest, both for the easily execution and for its operation even if limited."
                foto = 6
                PictureBox1.Image = New Bitmap(direc & "/351.jpg")
                PictureBox2.Image = New Bitmap(direc & "/352.jpg")
                PictureBox3.Image = New Bitmap(direc & "/353.jpg")
                PictureBox4.Image = New Bitmap(direc & "/354.jpg")
                PictureBox5.Image = New Bitmap(direc & "/355.jpg")
                PictureBox6.Image = New Bitmap(direc & "/356.jpg")
            Case "Slip knot"
                Label10.Text = "This knot is rarely used in the nautical science, on the cotrary it is often used by campers. The knot serves for strengthing the ropes used as hoists."
                foto = 3
                PictureBox1.Image = New Bitmap(direc & "/411.jpg")
                PictureBox2.Image = New Bitmap(direc & "/412.jpg")
                PictureBox3.Image = New Bitmap(direc & "/413.jpg")
            Case "Thumb knot"
                Label10.Text = "The running bowline is used above all for hanging objects to ropes of different diameters; the weight of the object adjusts the tension to the knot holding. This knot is highly resistant, it doesn't weaken the rope, it easily flows and it can be easily loosen"
                foto = 6
                PictureBox1.Image = New Bitmap(direc & "/421.jpg")
                PictureBox2.Image = New Bitmap(direc & "/422.jpg")
                PictureBox3.Image = New Bitmap(direc & "/423.jpg")
                PictureBox4.Image = New Bitmap(direc & "/424.jpg")
                PictureBox5.Image = New Bitmap(direc & "/425.jpg")
                PictureBox6.Image = New Bitmap(direc & "/426.jpg")
            Case "Hangman’s knot"
                Label10.Text = "The use of this knot is obvious. The knot is fluent, it supports and withstands the tears and it can be carried out with more coils provided that of odd number."
                foto = 6
                PictureBox1.Image = New Bitmap(direc & "/431.jpg")
                PictureBox2.Image = New Bitmap(direc & "/432.jpg")
                PictureBox3.Image = New Bitmap(direc & "/433.jpg")
                PictureBox4.Image = New Bitmap(direc & "/434.jpg")
                PictureBox5.Image = New Bitmap(direc & "/435.jpg")
                PictureBox6.Image = New Bitmap(direc & "/436.jpg")
            Case "Friction knot"
                Label10.Text = "This knot is performed on a pole or on a ring, when the rope is subject to strong traction. This knot is easy to loosen."
                foto = 3
                PictureBox1.Image = New Bitmap(direc & "/441.jpg")
                PictureBox2.Image = New Bitmap(direc & "/442.jpg")
                PictureBox3.Image = New Bitmap(direc & "/443.jpg")
            Case "Bight"
                Label10.Text = "This simple knot becomes very important when you have to eliminate the worn-out rope; in fact, the damaged part is englobed in the dead point of the knot."
                foto = 3
                PictureBox1.Image = New Bitmap(direc & "/511.jpg")
                PictureBox2.Image = New Bitmap(direc & "/512.jpg")
                PictureBox3.Image = New Bitmap(direc & "/513.jpg")
            Case "Sheepshank"
                Label10.Text = "The sheepshank has some peculiar characteristics: it doesn't wear out, it easily loosens after use and it has a good taking. This knot is used particularly for towing the boats; even if left for a long time under operation, provided that all the parts are subject to equal tension, this knot doesn't change and the rope doesn't wear out. The sheepshank is the most proper knot to shorten any rather long ropes; in fact the number of half hitches carried out on the rope (three minimum, five maximum) defines both the knot resistance and the shortening of the rope."
                foto = 6
                PictureBox1.Image = New Bitmap(direc & "/521.jpg")
                PictureBox2.Image = New Bitmap(direc & "/522.jpg")
                PictureBox3.Image = New Bitmap(direc & "/523.jpg")
                PictureBox4.Image = New Bitmap(direc & "/524.jpg")
                PictureBox5.Image = New Bitmap(direc & "/525.jpg")
                PictureBox6.Image = New Bitmap(direc & "/526.jpg")
            Case "Safety knot"
                Label10.Text = "This knot, compared to the sheepshank, has the defect to be fix. The two simple knots holding the knot, subjected to strong traction, set taut becoming in such way, difficult to loosen."
                foto = 3
                PictureBox1.Image = New Bitmap(direc & "/531.jpg")
                PictureBox2.Image = New Bitmap(direc & "/532.jpg")
                PictureBox3.Image = New Bitmap(direc & "/533.jpg")
            Case "Sheet"
                Label10.Text = "This knot takes its name from the use which is destined. In fact it is said sheet because it connects the sheets, that is the cables used to direct the veiling with special buttonholes placed to the ends of the sails; it is also known as sheet bend. This know has the following characteristics: to be able to join two ropes of different diameter and nature, a rapid execution, it doesn't flow, it doesn't tighten and it offers a great resistance if subject to strong tension."
                foto = 4
                PictureBox1.Image = New Bitmap(direc & "/611.jpg")
                PictureBox2.Image = New Bitmap(direc & "/612.jpg")
                PictureBox3.Image = New Bitmap(direc & "/613.jpg")
                PictureBox4.Image = New Bitmap(direc & "/614.jpg")
            Case "Reefing knot"
                Label10.Text = "The reefing knot is part of the naval art; it is able to join two cables with same diameter and nature; it is also used for provisional lacing, provided that it is not subject to strong tractions. This knot is easily loosen  but, if tension practiced on the knots is not of peer intensity, the knot can overturn and for this reason it has to be considered not so sure. In the nautical science it is used for tiing the furling lines if the wind rices."
                foto = 3
                PictureBox1.Image = New Bitmap(direc & "/621.jpg")
                PictureBox2.Image = New Bitmap(direc & "/622.jpg")
                PictureBox3.Image = New Bitmap(direc & "/623.jpg")
            Case "Rigger’s bend"
                Label10.Text = "The rigger’s bend or Hunter’s knot takes the name of its inventor, Mr. Hunter, an Englishman, in 1978. It is a strong knot and, compared to the reef knot, it offers greater safety. In some occasions it can be a few voluminous."
                foto = 3
                PictureBox1.Image = New Bitmap(direc & "/631.jpg")
                PictureBox2.Image = New Bitmap(direc & "/632.jpg")
                PictureBox3.Image = New Bitmap(direc & "/633.jpg")
            Case "Surgeon’s knot"
                Label10.Text = "The surgeon’s knot is relatively a recent knot, employed in sutures as it has a good tight and it has the advantage to be a little voluminous and rather flat. Employed on thin ropes, it derives from the reef knot: it is obtained increasing the number of coils. As for the reef knot, pay attention that, at the end, standing and running riggings are parallel."
                foto = 6
                PictureBox1.Image = New Bitmap(direc & "/641.jpg")
                PictureBox2.Image = New Bitmap(direc & "/642.jpg")
                PictureBox3.Image = New Bitmap(direc & "/643.jpg")
                PictureBox4.Image = New Bitmap(direc & "/644.jpg")
                PictureBox5.Image = New Bitmap(direc & "/645.jpg")
                PictureBox6.Image = New Bitmap(direc & "/646.jpg")
            Case "Square knot"
                Label10.Text = "This knot, says Chinese crown knot is a decorative knot; it is generally carried out on strings or ropes of small diameter."
                foto = 6
                PictureBox1.Image = New Bitmap(direc & "/651.jpg")
                PictureBox2.Image = New Bitmap(direc & "/652.jpg")
                PictureBox3.Image = New Bitmap(direc & "/653.jpg")
                PictureBox4.Image = New Bitmap(direc & "/654.jpg")
                PictureBox5.Image = New Bitmap(direc & "/655.jpg")
                PictureBox6.Image = New Bitmap(direc & "/656.jpg")
            Case "Granny knot"
                Label10.Text = "The granny knot consists in two equal half knots, the one overlapped to the other; it is known with different names. The granny knot is able to allow, with high safety, to join two ropes of peer diameter, but of different nature. It offers a greater safety if compared to the reef knot. In the navy it is a little appreciated because, when subjected to strong traction, it is not possible to loosen it, particularly if wet. It is used with ropes of big diameter as tow ropes or stream ropes. In the mountaineering it is often used for joining together two ropes of big diameter."
                foto = 6
                PictureBox1.Image = New Bitmap(direc & "/661.jpg")
                PictureBox2.Image = New Bitmap(direc & "/662.jpg")
                PictureBox3.Image = New Bitmap(direc & "/663.jpg")
                PictureBox4.Image = New Bitmap(direc & "/664.jpg")
                PictureBox5.Image = New Bitmap(direc & "/665.jpg")
                PictureBox6.Image = New Bitmap(direc & "/666.jpg")
            Case "Double fisherman’s"
                Label10.Text = "The double fisherman’s knot, suitable only for fishing-lines and strings, it is frequently used by  fishermen on the fishing-lines to have a greater safety. It is also used in the camping on the connecting rods of the tents or to joint bits of ropes for hanging, tiing, etc.; and, finally in the mountaineering on ropes of small diameter."
                foto = 6
                PictureBox1.Image = New Bitmap(direc & "/671.jpg")
                PictureBox2.Image = New Bitmap(direc & "/672.jpg")
                PictureBox3.Image = New Bitmap(direc & "/673.jpg")
                PictureBox4.Image = New Bitmap(direc & "/674.jpg")
                PictureBox5.Image = New Bitmap(direc & "/675.jpg")
                PictureBox6.Image = New Bitmap(direc & "/676.jpg")
        End Select

    End Sub

    ''' <summary>
    ''' PictureBox1a and PictureBox2a share one location, so swapping their visibility shows the
    ''' pressed image of the close button.
    ''' </summary>
    Private Sub PictureBox1a_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1a.MouseDown

        PictureBox1a.Visible = False
        PictureBox2a.Visible = True
    End Sub

    ''' <summary>
    ''' The unpressed image comes back first, then the form closes. Closing happens on release
    ''' rather than on press, so the pressed image shows while the button is held.
    ''' </summary>
    Private Sub PictureBox1a_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1a.MouseUp
        PictureBox1a.Visible = True
        PictureBox2a.Visible = False
        Me.Close()
    End Sub
    ''' <summary>
    ''' The same pressed-image swap as the close button, for the PictureBox3a and PictureBox4a pair.
    ''' </summary>
    Private Sub PictureBox3a_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3a.MouseDown
        PictureBox3a.Visible = False
        PictureBox4a.Visible = True
    End Sub

    ''' <summary>
    ''' On release the description view opens. Panel1 was docked to fill in Load, so showing it
    ''' covers the step view until one of the click handlers below hides it.
    ''' </summary>
    Private Sub PictureBox3a_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3a.MouseUp
        PictureBox3a.Visible = True
        PictureBox4a.Visible = False
        ' Label9 is filled here rather than in Load, from the same Form2.nodo read for Labeltit.
        Label9.Text = Form2.nodo
        Panel1.Visible = True

    End Sub
    ''' <summary>
    ''' A click on a label raises only that label's Click event, so Label9, Label10, Label11 and
    ''' Panel1 each need a handler to hide the panel.
    ''' </summary>
    Private Sub Label9_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click
        Panel1.Visible = False
    End Sub
    Private Sub Label10_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click
        Panel1.Visible = False
    End Sub
    Private Sub Label11_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click
        Panel1.Visible = False
    End Sub
    ''' <summary>
    ''' Catches clicks that land on Panel1 itself rather than on one of the labels.
    ''' </summary>
    Private Sub Panel1_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.Click
        Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' Previous step. No lower bound is checked here; the code relies on visualizza hiding
    ''' PictureBox9 at index 0, so the arrow cannot be clicked there.
    ''' </summary>
    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click

        index = index - 1
        visualizza()
    End Sub

    ''' <summary>
    ''' Next step, bounded the same way: PictureBox10 is hidden at index foto - 1. With foto = 4,
    ''' clicks take index through 1, 2 and 3, and the arrow disappears at 3.
    ''' </summary>
    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click

        index = index + 1
        visualizza()
    End Sub

    ''' <summary>
    ''' All visibility is worked out from index and foto alone, and the method keeps no state of its
    ''' own. Any handler may change index and then call it.
    ''' </summary>
    Private Sub visualizza()
        ' The arrow checks run in order, and later ones override earlier ones. With foto = 4:
        ' index 0 hides previous and shows next; index 2 shows both; index 3 first shows next (3 <
        ' 4), then hides it again (3 = foto - 1).
        If index = 0 Then
            PictureBox9.Visible = False
        End If
        If index < foto Then
            PictureBox10.Visible = True
        End If
        ' Must come after the index < foto check. Both are true at the last step, and this one has
        ' to win.
        If index = foto - 1 Then
            PictureBox10.Visible = False
        End If
        If index > 0 Then
            PictureBox9.Visible = True
        End If
        ' Exactly one of PictureBox1 to PictureBox8 is made visible, the one numbered index + 1.
        ' An index outside 0 to 7 matches no case and leaves the pictures as they were.
        Select Case index
            Case 0
                PictureBox1.Visible = True
                PictureBox2.Visible = False
                PictureBox3.Visible = False
                PictureBox4.Visible = False
                PictureBox5.Visible = False
                PictureBox6.Visible = False
                PictureBox7.Visible = False
                PictureBox8.Visible = False
            Case 1
                PictureBox1.Visible = False
                PictureBox2.Visible = True
                PictureBox3.Visible = False
                PictureBox4.Visible = False
                PictureBox5.Visible = False
                PictureBox6.Visible = False
                PictureBox7.Visible = False
                PictureBox8.Visible = False
            Case 2
                PictureBox1.Visible = False
                PictureBox2.Visible = False
                PictureBox3.Visible = True
                PictureBox4.Visible = False
                PictureBox5.Visible = False
                PictureBox6.Visible = False
                PictureBox7.Visible = False
                PictureBox8.Visible = False
            Case 3
                PictureBox1.Visible = False
                PictureBox2.Visible = False
                PictureBox3.Visible = False
                PictureBox4.Visible = True
                PictureBox5.Visible = False
                PictureBox6.Visible = False
                PictureBox7.Visible = False
                PictureBox8.Visible = False
            Case 4
                PictureBox1.Visible = False
                PictureBox2.Visible = False
                PictureBox3.Visible = False
                PictureBox4.Visible = False
                PictureBox5.Visible = True
                PictureBox6.Visible = False
                PictureBox7.Visible = False
                PictureBox8.Visible = False
            Case 5
                PictureBox1.Visible = False
                PictureBox2.Visible = False
                PictureBox3.Visible = False
                PictureBox4.Visible = False
                PictureBox5.Visible = False
                PictureBox6.Visible = True
                PictureBox7.Visible = False
                PictureBox8.Visible = False
            ' Cases 6 and 7 show PictureBox7 and PictureBox8, which no case in Load fills. With
            ' foto at most 6 here, the arrows and the timer stop at index 5.
            Case 6
                PictureBox1.Visible = False
                PictureBox2.Visible = False
                PictureBox3.Visible = False
                PictureBox4.Visible = False
                PictureBox5.Visible = False
                PictureBox6.Visible = False
                PictureBox7.Visible = True
                PictureBox8.Visible = False
            Case 7
                PictureBox1.Visible = False
                PictureBox2.Visible = False
                PictureBox3.Visible = False
                PictureBox4.Visible = False
                PictureBox5.Visible = False
                PictureBox6.Visible = False
                PictureBox7.Visible = False
                PictureBox8.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Plays from the start: index is reset and shown before the timer is enabled. The first tick,
    ''' one second later, moves to step two.
    ''' </summary>
    Private Sub PictureBox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click
        index = 0
        visualizza()
        ' Setting Enabled on a timer that is already running leaves it running. A second press
        ' therefore restarts from step one without adding a second stream of ticks.
        Timer1.Enabled = True


    End Sub

    ''' <summary>
    ''' Moves one step per tick and stops the timer once the last step (foto - 1) is on screen. The
    ''' check comes after the move, so the last step is still shown. A step reached with the next
    ''' arrow before the tick is not passed: at the last step the tick only stops the timer.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' index is shared with the arrows, so a click during playback changes where the next tick
        ' continues from. For example, at step 3 of 4, pressing previous goes back to step 2, and
        ' the next tick shows step 3 again.
        If index < foto - 1 Then
            index = index + 1
            visualizza()
        End If
        ' With foto still 0 after an unmatched name, foto - 1 is -1. Neither check fires, and the
        ' timer keeps ticking without moving.
        If index = foto - 1 Then
            Timer1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Positions are recomputed on every resize from fixed design coordinates. Only Location
    ''' changes; control sizes are never touched here.
    ''' </summary>
    Private Sub Form3_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' scalex and scaley map the portrait design grid onto the form, and scalex1 and scaley1
        ' map the landscape grid. The base sizes of both grids depend on Form1.riso.
        Dim scalex, scalex1, scaley1, scaley As Double

        ' Only the values bassa and alta are handled. Any other value leaves every control where
        ' it is.
        Select Case Form1.riso
            Case "bassa"
                ' bassa uses a 240 by 320 portrait grid and its 320 by 240 transpose. For example,
                ' a 480 by 640 form gives scalex = 2 and scaley = 2, so PictureBox9 goes to (80,
                ' 452).
                scalex = Me.Width / 240
                scaley = Me.Height / 320
                scalex1 = Me.Width / 320
                scaley1 = Me.Height / 240
                ' Orientation is judged from the primary screen's bounds, not from the form's
                ' size. Resizing the form alone therefore never switches between the two layouts.
                If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width Then
                    Panel2.Visible = False
                    ' New Point takes Integers, so each Double product is converted with
                    ' round-half-to-even. For example, 23 * 1.5 = 34.5 becomes 34, while 105 * 1.5
                    ' = 157.5 becomes 158.
                    Labeltit.Location = New Point(23 * scalex, 4 * scaley)
                    ' The pressed and unpressed images of each button get the same point, so the
                    ' swaps in the MouseDown and MouseUp handlers show one image replacing the
                    ' other in place.
                    PictureBox1a.Location = New Point(0 * scalex, 290 * scaley)
                    PictureBox2a.Location = New Point(0 * scalex, 290 * scaley)
                    PictureBox3a.Location = New Point(190 * scalex, 290 * scaley)
                    PictureBox4a.Location = New Point(190 * scalex, 290 * scaley)
                    PictureBox5a.Location = New Point(50 * scalex, 290 * scaley)
                    ' All eight step pictures share one spot, since visualizza shows only one of
                    ' them at a time.
                    PictureBox1.Location = New Point(0 * scalex, 27 * scaley)
                    PictureBox2.Location = New Point(0 * scalex, 27 * scaley)
                    PictureBox3.Location = New Point(0 * scalex, 27 * scaley)
                    PictureBox4.Location = New Point(0 * scalex, 27 * scaley)
                    PictureBox5.Location = New Point(0 * scalex, 27 * scaley)
                    PictureBox6.Location = New Point(0 * scalex, 27 * scaley)
                    PictureBox7.Location = New Point(0 * scalex, 27 * scaley)
                    PictureBox8.Location = New Point(0 * scalex, 27 * scaley)
                    PictureBox9.Location = New Point(40 * scalex, 226 * scaley)
                    PictureBox10.Location = New Point(170 * scalex, 226 * scaley)
                    PictureBox11.Location = New Point(105 * scalex, 226 * scaley)
                    Label9.Location = New Point(23 * scalex, 4 * scaley)
                    Label10.Location = New Point(2 * scalex, 27 * scaley)
                    Label11.Location = New Point(20 * scalex, 295 * scaley)
                Else
                    ' On a screen that is not taller than wide, the step view is not laid out.
                    ' Panel2 is shown over it, and only Label12 is placed, on the landscape grid.
                    ' The other controls keep their last portrait positions.
                    Label12.Location = New Point(46 * scalex1, 110 * scaley1)
                    Panel2.Visible = True
                End If
            Case "alta"
                ' alta keeps the 240 width but uses a 400-high grid. For example, a 480 by 800
                ' form gives scalex = 2 and scaley = 2, and PictureBox1a lands at (0, 740).
                scalex = Me.Width / 240
                scaley = Me.Height / 400
                scalex1 = Me.Width / 400
                scaley1 = Me.Height / 240
                ' Same orientation test and same controls as the bassa branch; only the design y
                ' values differ, to fit the taller grid.
                If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width Then
                    Panel2.Visible = False
                    Labeltit.Location = New Point(23 * scalex, 10 * scaley)
                    PictureBox1a.Location = New Point(0 * scalex, 370 * scaley)
                    PictureBox2a.Location = New Point(0 * scalex, 370 * scaley)
                    PictureBox3a.Location = New Point(190 * scalex, 370 * scaley)
                    PictureBox4a.Location = New Point(190 * scalex, 370 * scaley)
                    PictureBox5a.Location = New Point(50 * scalex, 370 * scaley)
                    PictureBox1.Location = New Point(0 * scalex, 50 * scaley)
                    PictureBox2.Location = New Point(0 * scalex, 50 * scaley)
                    PictureBox3.Location = New Point(0 * scalex, 50 * scaley)
                    PictureBox4.Location = New Point(0 * scalex, 50 * scaley)
                    PictureBox5.Location = New Point(0 * scalex, 50 * scaley)
                    PictureBox6.Location = New Point(0 * scalex, 50 * scaley)
                    PictureBox7.Location = New Point(0 * scalex, 50 * scaley)
                    PictureBox8.Location = New Point(0 * scalex, 50 * scaley)
                    PictureBox9.Location = New Point(40 * scalex, 270 * scaley)
                    PictureBox10.Location = New Point(170 * scalex, 270 * scaley)
                    PictureBox11.Location = New Point(105 * scalex, 270 * scaley)
                    Label9.Location = New Point(23 * scalex, 10 * scaley)
                    Label10.Location = New Point(2 * scalex, 70 * scaley)
                    Label11.Location = New Point(20 * scalex, 370 * scaley)
                Else
                    ' Label12 sits further right here (86 against 46) because the landscape grid
                    ' is 400 wide instead of 320.
                    Label12.Location = New Point(86 * scalex1, 110 * scaley1)
                    Panel2.Visible = True
                End If

        End Select


    End Sub

End Class
End Namespace
