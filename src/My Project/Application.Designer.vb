Namespace My
    ''' <summary>
    ''' Start of the knot guide: the application framework runs the menu, Form1, as its main form,
    ''' so the menu is the default instance that Form2 and Form3 read through Form1.
    ''' </summary>
    Partial Friend Class MyApplication
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.knots.Form1
        End Sub
    End Class
End Namespace
