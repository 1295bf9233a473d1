Imports sanctuary

'The File menu
Public Class MenuTests

    'The activation window, from the menu and from the picture, refuses keys; the limit stays
    <Fact>
    Public Sub ActivateRefusesKeysAndTheLimitStays()
        ' The first window, opened from the menu, takes both keys in turn, one per tick; once the
        ' queue is empty each window records its id and closes, so the picture's window only
        ' records its id.
        Dim keys As New Queue(Of String)({"", "MADE-UP-KEY"})
        Dim ids As New List(Of String)
        ' While a key is refused, the activate window stays in Watcher's acting list, so the Error
        ' 122 box on top of it is the one answered with OK.
        Using w As New Watcher(Sub(win)
                                   Dim a As activate = TryCast(win, activate)
                                   If a Is Nothing Then
                                       Watcher.Press(win, "OK")
                                   ElseIf keys.Count > 0 Then
                                       a.TextBox2.Text = keys.Dequeue()
                                       a.Button1.PerformClick()
                                   Else
                                       ids.Add(a.TextBox1.Text)
                                       a.Close()
                                   End If
                               End Sub), f As Form1 = Open()
            f.HelpToolStripMenuItem.PerformClick()
            Click(f.PictureBox1)
            Assert.Equal(2, w.Seen.Where(Function(s) s.StartsWith("Error 122|")).Count)
            ' The expected id is the processor id followed by the machine serial, reversed as a
            ' whole, the way activate_Load builds it.
            Dim id As String = StrReverse(clsComputerInfo.GetProcessorId() & clsComputerInfo.GetHDSerial())
            Assert.Equal({id, id}, ids)
            ' After two refusals the menu item is still enabled and the picture still visible.
            Assert.True(f.HelpToolStripMenuItem.Enabled AndAlso f.PictureBox1.Visible)
            ' The restrict field keeps its one-row limit clause, leading space included.
            Assert.Equal(" LIMIT 1", Restrict(f))
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsProductVersionCompanyAndCopyright()
        Dim shown As String = Nothing
        Using w As New Watcher(Sub(win)
                                   ' Labels are joined in the order of the window's Controls
                                   ' collection, so the expected text follows that order.
                                   shown = String.Join("|", win.Controls.OfType(Of Label)().Select(Function(l) l.Text))
                                   Watcher.Press(win, "OK")
                               End Sub), f As Form1 = Open()
            f.AboutCHAPELToolStripMenuItem.PerformClick()
            Assert.Equal("CHAPEL|Version 1.0.0.0|Norbetor, LLC.|Copyright © Norbetor, LLC.", shown)
        End Using
    End Sub

    <Fact>
    Public Sub ContactUsShowsTheMessage()
        Using w As New Watcher("OK"), f As Form1 = Open()
            f.ContactUsToolStripMenuItem.PerformClick()
            ' The whole message is matched, including the two line breaks after the name and the
            ' one between phone and email.
            Assert.Contains("Contact Us|Norbetor, LLC." & vbCrLf & vbCrLf & "Phone:(555)010-0100" & vbCrLf & "Email: info@norbetorllc.example", w.Seen)
        End Using
    End Sub

    'No keeps the window open, Yes closes it
    <Fact>
    Public Sub ExitAsksFirst()
        Using f As Form1 = Open()
            ' Each Watcher has its own Using, so the one that answers No stops before the one that
            ' answers Yes starts.
            Using w As New Watcher("No")
                f.ExitToolStripMenuItem.PerformClick()
                Assert.Contains("Exit|Are you sure you want to exit?", w.Seen)
            End Using
            ' The No answer leaves Form1 shown.
            Assert.True(f.Visible)
            Using w As New Watcher("Yes")
                f.ExitToolStripMenuItem.PerformClick()
            End Using
            ' The Yes answer closes Form1, and closing disposes it.
            Assert.True(f.IsDisposed)
        End Using
    End Sub

End Class
