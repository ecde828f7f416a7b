' Borderless, topmost progress window that the ribbon shows during a conversion. It can be dragged
' by its body and remembers its position in the settings. Its X label hides it, which the
' conversion loop treats as a cancel.
Public Class sosko
    Dim mm As Point
    Dim md As Point

    Private Sub sosko_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This works because StartPosition is Manual; the ribbon saves these settings when it
        ' closes.
        Me.Location = New Point(My.Settings.SplashX, My.Settings.SplashY)
    End Sub

    Private Sub sosko_LocationChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.LocationChanged
        My.Settings.SplashX = Me.Location.X
        My.Settings.SplashY = Me.Location.Y
    End Sub

    ''' <summary>
    ''' Records where the drag began, relative to the control pressed; Label2 and Label3 are left
    ''' out so that their clicks still hide or minimize the window.
    ''' </summary>
    Private Sub sosko_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, Label1.MouseDown, Label4.MouseDown, ProgressBar1.MouseDown
        md.X = e.X
        md.Y = e.Y
    End Sub

    Private Sub sosko_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ProgressBar1.MouseMove, MyBase.MouseMove, Label1.MouseMove, Label4.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mm.X = e.X
            mm.Y = e.Y
            ' Shifts the window by the pointer's offset from the grab point; for example, a grab
            ' at (10,5) with the pointer at (14,5) moves it 4 pixels right.
            Me.Location = Me.Location + New Size(mm) - New Size(md)
        End If
    End Sub

    ''' <summary>
    ''' k must stay within the bar's 0 to 100 range. DoEvents repaints the window and lets clicks on
    ''' the X label run during the conversion loop.
    ''' </summary>
    Public Sub ShowStatus(ByVal strStatus As String, ByVal strvreme As String, ByVal k As Integer)
        ' Ispisivanje nove linije teksta
        Label1.Text = strStatus
        'vreme
        Label4.Text = strvreme
        ' promeni value progressbar-a
        ProgressBar1.Value = k
        ' So we can see the progress bar before its gone
        Application.DoEvents()
    End Sub

    Public Sub ShowStatus(ByVal strStatus As String, ByVal strvreme As String, ByVal k As Integer, ByVal lWaitMilliseconds As Long)
        ' Ispisivanje nove linije teksta
        ShowStatus(strStatus, strvreme, k)
        System.Threading.Thread.Sleep(CInt(lWaitMilliseconds))
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

        ' A minimized window is still visible, so the conversion keeps running.
        Me.WindowState = FormWindowState.Minimized

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

        Me.Hide()

    End Sub

    Private Sub Label2_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.MouseHover

        Label2.ForeColor = Color.IndianRed

    End Sub

    Private Sub Label2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.MouseLeave

        Label2.ForeColor = Color.Silver

    End Sub

    Private Sub Label3_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.MouseHover

        Label3.ForeColor = Color.IndianRed

    End Sub

    Private Sub Label3_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.MouseLeave

        Label3.ForeColor = Color.Silver

    End Sub

    Private Sub sosko_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged

        ' Follows every Show and Hide, so the ribbon's final Hide turns Excel events back on.
        Globals.ThisAddIn.Application.EnableEvents = Not Me.Visible

    End Sub
End Class
