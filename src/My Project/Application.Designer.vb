Namespace My
    ' The program's start: with MyType WindowsForms the compiler supplies Sub Main, which runs
    ' this application and opens its main form.
    Partial Friend Class MyApplication
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.EnableVisualStyles = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.RDXDoc.RDX_Utils
        End Sub
    End Class
End Namespace
