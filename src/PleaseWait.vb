''' <summary>
''' The "Please Wait" window that Common.ShowProcessingWindow shows on its own thread while a long
''' report is made; Common.CloseProcessingWindow asks it to close through CloseOn, and the box
''' closes itself on its own thread, so that its modal loop ends and gives the other windows back.
''' </summary>
Public Class PleaseWait
    Inherits System.Windows.Forms.Form

    ' The thread whose box has been asked to close; each box looks at it from its own thread.
    Private Shared ClosedThread As Threading.Thread
    Private WithEvents tmrClose As New Windows.Forms.Timer With {.Interval = 50}

    Public Sub New()
        Me.Text = "Please Wait"
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(240, 60)
        Dim lblWait As New Label
        lblWait.Text = "Please Wait . . ."
        lblWait.Dock = DockStyle.Fill
        lblWait.TextAlign = ContentAlignment.MiddleCenter
        Me.Controls.Add(lblWait)
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        tmrClose.Start()
    End Sub

    Private Sub tmrClose_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrClose.Tick
        If ClosedThread Is Threading.Thread.CurrentThread Then
            tmrClose.Stop()
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Closes the box shown on BoxThread (at once, or as soon as it is up) and waits, taking this
    ''' thread's messages meanwhile, until that thread has ended.
    ''' </summary>
    Public Shared Sub CloseOn(ByVal BoxThread As Threading.Thread)
        ClosedThread = BoxThread
        Do While BoxThread.IsAlive
            Application.DoEvents()
            BoxThread.Join(20)
        Loop
    End Sub
End Class
