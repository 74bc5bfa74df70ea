Option Strict On
Option Explicit On

Namespace My
    
    Partial Friend Class MyApplication
        
        Public Sub New()
            MyBase.New()
        End Sub
    End Class
End Namespace
