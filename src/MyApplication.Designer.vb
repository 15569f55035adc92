Option Strict On
Option Explicit On

Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Partial Friend Class MyApplication
        
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.SaveMySettingsOnExit = True
        End Sub
        
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = New Global.System.Windows.Forms.Form()
        End Sub
    End Class
End Namespace
