Namespace knots
''' <summary>
''' Lists the knots of the category that Form1 set in tipo. Choosing one sets nodo to its name and
''' shows it in Form3; Button1 goes back to the menu.
''' </summary>
Public Class Form2
    ''' <summary>
    ''' Name of the chosen knot, read by Form3. Each listed name equals one of Form3's Case strings,
    ''' typographic apostrophe included.
    ''' </summary>
    Public nodo As String

    ''' <summary>
    ''' The categories follow the first digit of Form3's photo file names.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListBox1.Items.Clear()
        Select Case Form1.tipo
            Case "1"
                ListBox1.Items.AddRange(New String() {"Figure eight knot", "Slipped eight knot", "Heaving line knot", "Multifold over knot"})
            Case "2"
                ListBox1.Items.AddRange(New String() {"Clove hitch 1", "Clove hitch 2", "Clove hitch 3", "Double hitch", "Blackwall hitch", "Slippery hitch", "Anchor bend", "Tautline hitch"})
            Case "3"
                ListBox1.Items.AddRange(New String() {"Bowline", "Portuguese bowline", "Bowline on the bight", "Crown knot", "Angler’s loop"})
            Case "4"
                ListBox1.Items.AddRange(New String() {"Slip knot", "Thumb knot", "Hangman’s knot", "Friction knot"})
            Case "5"
                ListBox1.Items.AddRange(New String() {"Bight", "Sheepshank", "Safety knot"})
            Case "6"
                ListBox1.Items.AddRange(New String() {"Sheet", "Reefing knot", "Rigger’s bend", "Surgeon’s knot", "Square knot", "Granny knot", "Double fisherman’s"})
        End Select
    End Sub

    Private Sub ListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        ' A tap below the last knot selects nothing.
        If ListBox1.SelectedIndex < 0 Then
            Exit Sub
        End If
        nodo = ListBox1.SelectedItem
        Form3.ShowDialog()
        ' A closed Form3 is only hidden. Disposing it makes the next choice build a new one, whose
        ' Load shows that knot.
        Form3.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
End Namespace
