' Test helpers: open a program's form, find and click its controls, read the stand-in's lines.
Imports System.IO

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Ui

    ' Shows the form as its program would, which runs its Load handler.
    Function Open(Of T As Form)(ByVal frm As T) As T
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Function Ctl(Of T As Control)(ByVal frm As Form, ByVal szName As String) As T
        Return CType(frm.Controls.Find(szName, True)(0), T)
    End Function

    Sub Click(ByVal frm As Form, ByVal szName As String)
        Ctl(Of Button)(frm, szName).PerformClick()
    End Sub

    ' The lines of the form's lstMsg after the iNotes notes that it starts with.
    Function Messages(ByVal frm As Form, ByVal iNotes As Integer) As String()
        Return Ctl(Of ListBox)(frm, "lstMsg").Items.Cast(Of String).Skip(iNotes).ToArray()
    End Function

    ' Sends what the stand-in prints from now on to the returned writer.
    Function Lines() As StringWriter
        Dim sw As New StringWriter
        Console.SetOut(sw)
        Return sw
    End Function

    ' Runs fnDo once, iMs from now, from a WinForms Timer: for a click during a DoEvents loop.
    Sub After(ByVal iMs As Integer, ByVal fnDo As Action)
        Dim tmr As New Timer With {.Interval = iMs}
        AddHandler tmr.Tick, Sub()
                                 tmr.Stop()
                                 fnDo()
                             End Sub
        tmr.Start()
    End Sub

    ' Lets the form run for iMs.
    Sub Wait(ByVal iMs As Integer)
        Dim swTime = Stopwatch.StartNew()
        While swTime.ElapsedMilliseconds < iMs
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
    End Sub

End Module

' Closes every MsgBox that opens in front of frm, from a WinForms Timer, and counts them.
Friend Class MsgBoxCloser
    Implements IDisposable
    Public iClosed As Integer
    Private ReadOnly tmr As New Timer With {.Interval = 100}

    Sub New(ByVal frm As Form)
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                     If f IsNot frm Then f.Close() : iClosed += 1
                                 Next
                             End Sub
        tmr.Start()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        tmr.Dispose()
    End Sub
End Class
