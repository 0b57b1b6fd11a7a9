Imports System.IO
Imports System.Windows.Forms
Imports Xunit

Namespace GTA_DIC_7spanish
' Form4 and the Form5 that it opens, in a game folder of the test's own.
Public Class Form4Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own randomly named folder under the temp directory to act as the
    ''' game folder.
    ''' </summary>
    Private ReadOnly game As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly about As New Form4

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(game, "data"))
        ' Form5 builds its paths from Environment.CurrentDirectory, so this must point at the test
        ' folder before any button is clicked.
        Environment.CurrentDirectory = game
        about.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForms is copied to a list first, because disposing a form removes it from that
        ' collection during the loop.
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            open.Dispose()
        Next
        ' The current directory is moved away so that the folder being deleted is no longer
        ' current.
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(game, True)
    End Sub

    ' Runs the click and answers the modal dialog that it opens with its AcceptButton; gives the dialog's title.
    Private Shared Function Answer(ByVal click As Action) As String
        Dim title As String = Nothing
        ' The timer ticks on the UI thread, and the modal dialog's own message loop keeps it
        ' firing while click() blocks.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(open) open.Modal)
                                   If dialog IsNot Nothing Then
                                       ' Stopping before answering keeps a later tick from
                                       ' answering a second dialog; if no modal dialog appears,
                                       ' the function returns Nothing.
                                       timer.Stop()
                                       title = dialog.Text
                                       CType(dialog.AcceptButton, IButtonControl).PerformClick()
                                   End If
                               End Sub
        timer.Start()
        click()
        timer.Dispose()
        Return title
    End Function

    Private Function OpenRecoveryMenu() As Form5
        about.Button1.PerformClick()
        ' Single fails the test unless exactly one Form5 is open after the click.
        Return Application.OpenForms.OfType(Of Form5)().Single()
    End Function

    <Fact>
    Public Sub ShowsItsAboutText()
        Assert.Contains("Accessar Menú de Recuperación", about.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub RecoveryButtonShowsForm5()
        Assert.True(OpenRecoveryMenu().Visible)
    End Sub

    <Fact>
    Public Sub Form5RestoresEachDataFileFromItsBak()
        Dim files() As String = {"weapon.dat", "carcols.dat", "carmods.dat", "handling.cfg", "vehicles.ide"}
        Dim menu As Form5 = OpenRecoveryMenu()
        ' Button i is expected to restore files(i), so the two arrays must stay in the same order.
        Dim buttons() As Button = {menu.Button1, menu.Button2, menu.Button3, menu.Button4, menu.Button5}
        For i As Integer = 0 To files.Length - 1
            Dim dataFile As String = Path.Combine(game, "data", files(i))
            File.WriteAllText(dataFile, "editado")
            ' The backup's contents differ from the live file's, so the check below can only pass
            ' if the copy happened.
            File.WriteAllText(dataFile & ".bak", "original " & files(i))
            Assert.Equal("Recuperación", Answer(AddressOf buttons(i).PerformClick))
            Assert.Equal("original " & files(i), File.ReadAllText(dataFile))
        Next
    End Sub

    <Fact>
    Public Sub Form5WithoutBakChangesNothing()
        Dim dataFile As String = Path.Combine(game, "data", "weapon.dat")
        File.WriteAllText(dataFile, "editado")
        Assert.Equal("Error.", Answer(AddressOf OpenRecoveryMenu().Button1.PerformClick))
        Assert.Equal("editado", File.ReadAllText(dataFile))
    End Sub

    <Fact>
    Public Sub UpdateCheckComparesTheServersVersion()
        Dim offered As String = Path.Combine(game, "public_html", "update")
        Directory.CreateDirectory(offered)
        File.WriteAllText(Path.Combine(offered, "newversion.txt"), "1.8")
        ' The script gets the game folder as its argument; the quotes keep paths with spaces as
        ' single arguments.
        Dim server As Process = Process.Start("/usr/bin/python3", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "update-server") & """ """ & game & """")
        Try
            ' The loop waits up to 50 × 100 ms = 5 s for port 21 to accept a connection, treating
            ' a SocketException as not listening yet.
            For tries As Integer = 1 To 50
                Try
                    Using probe As New Net.Sockets.TcpClient("127.0.0.1", 21)
                    End Using
                    Exit For
                Catch ex As Net.Sockets.SocketException
                    Threading.Thread.Sleep(100)
                End Try
            Next
            Assert.Equal("Update Status", Answer(AddressOf about.Button2.PerformClick))
            ' With 1.9 offered instead of 1.8, the test expects a different dialog, and
            ' RichTextBox3 should show the offered version.
            File.WriteAllText(Path.Combine(offered, "newversion.txt"), "1.9")
            Assert.Equal("Update found.", Answer(AddressOf about.Button2.PerformClick))
            Assert.Equal("1.9", about.RichTextBox3.Text)
        Finally
            server.Kill()
            server.WaitForExit()
        End Try
        ' After the server is stopped, the same button is expected to show a dialog titled
        ' "Error.".
        Assert.Equal("Error.", Answer(AddressOf about.Button2.PerformClick))
    End Sub
End Class
End Namespace
