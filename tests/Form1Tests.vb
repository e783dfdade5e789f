' The form's jobs, through Form1 as the program opens it. All in one class, so they run one at a time.
Public Class Form1Tests

    Private Function Abrir() As Form1
        Dim f As New Form1
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub ElProgramaArrancaYSigueAbierto()
        Dim psi As New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ExploradorDeDisco.exe") & """") With {.UseShellExecute = False, .RedirectStandardError = True}
        Using p As Process = Process.Start(psi)
            Dim vivo As Boolean = Not p.WaitForExit(4000)
            If vivo Then p.Kill()
            Assert.True(vivo, p.StandardError.ReadToEnd())
        End Using
    End Sub

    <Fact>
    Public Sub ElArbolMuestraUnaUnidadPorNodo()
        Using f As Form1 = Abrir()
            Assert.Equal(1, f.tn.Nodes.Count)
            Assert.Equal("Mi Equipo", f.tn.Nodes(0).Text)
            Assert.Equal(IO.DriveInfo.GetDrives().Select(Function(d) d.RootDirectory.FullName),
                         f.tn.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
        End Using
    End Sub

End Class
