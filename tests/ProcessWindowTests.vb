Imports System.Diagnostics
Imports Xunit

Public Class ProcessWindowTests

    <Fact>
    Public Sub HidesItselfOnceItsTimerHasRun()
        ' The timer ticks every 100 ms from Load and hides the window on its 22nd tick.
        Using form As New frmProcess()
            form.Show()
            Assert.True(form.Visible)
            Dim watch As Stopwatch = Stopwatch.StartNew()
            Do While form.Visible AndAlso watch.ElapsedMilliseconds < 10000
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Loop
            Assert.False(form.Visible)
            Assert.InRange(watch.ElapsedMilliseconds, 2000L, 10000L)
            ' The timer's Close goes through, so the window is closed and disposed.
            Assert.True(form.IsDisposed)
        End Using
    End Sub

End Class
