Namespace GTA_DIC_7spanish
Public Class Form5
    Private Sub restaurar(ByVal archivo As String)
        Dim ruta As String = Environment.CurrentDirectory & archivo
        ' If the backup is missing, nothing is copied and the live file keeps its contents; only a
        ' warning is shown.
        If My.Computer.FileSystem.FileExists(ruta & ".bak") Then
            ' Passing True lets the backup overwrite the existing file; for "\data\weapon.dat" the
            ' source is <current directory>\data\weapon.dat.bak.
            System.IO.File.Copy(ruta & ".bak", ruta, True)
            MsgBox(archivo & " fue restaurado desde " & archivo & ".bak.", , "Recuperación")
        Else
            MsgBox("No se encontró " & archivo & ".bak. Nada fue restaurado.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Error.")
        End If
    End Sub

    ''' <summary>
    ''' Each of the five buttons passes a path starting with a backslash, because restaurar appends
    ''' it straight onto Environment.CurrentDirectory without a separator.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        restaurar("\data\weapon.dat")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        restaurar("\data\carcols.dat")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        restaurar("\data\carmods.dat")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        restaurar("\data\handling.cfg")
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        restaurar("\data\vehicles.ide")
    End Sub
End Class
End Namespace
