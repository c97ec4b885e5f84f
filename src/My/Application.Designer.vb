Option Strict On
Option Explicit On


Namespace My

    'The compiler supplies My.Application and its Sub Main; this part names the form it opens.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.SaveMySettingsOnExit = True
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Get_RGB_Values_From_An_Image.form1
        End Sub
    End Class
End Namespace
