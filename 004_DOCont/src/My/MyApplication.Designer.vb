Option Strict On
Option Explicit On

Namespace My
    
    Partial Friend Class MyApplication
        
        Public Sub New()
            MyBase.New()
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DOCont.frm_AO
        End Sub
    End Class
End Namespace
