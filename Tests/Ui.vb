Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the programs' forms as a user would: their own controls, with the messages pumped.
''' </summary>
Friend Module Ui

    ''' <summary>
    ''' Pumps messages until the condition holds; False after twenty seconds.
    ''' </summary>
    Friend Function PumpUntil(ByVal condition As Func(Of Boolean)) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(20)
        While Not condition()
            If Date.Now > deadline Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return True
    End Function

    Friend Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function
End Module

''' <summary>
''' Closes each message box that a form opens, so that no modal dialog stops a test, and keeps
''' their captions.
''' </summary>
Friend Class MessageBoxCloser
    Implements IDisposable

    Private WithEvents moTimer As New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
    Public ReadOnly Captions As New List(Of String)

    Private Sub moTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles moTimer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Captions.Add(f.Text)
                f.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        moTimer.Dispose()
    End Sub
End Class
