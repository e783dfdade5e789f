' The form's jobs, through Form1 as the program opens it. All in one class, so they run one at a time.
Public Class Form1Tests

    Private Function Abrir() As Form1
        Dim f As New Form1
        f.Show()
        Return f
    End Function

    Private Function CarpetaTemporal() As String
        ' Each call makes a new empty folder under the system temp path, named with a GUID in "N"
        ' form so that repeated runs never share a folder; the test that asks for it deletes it,
        ' with its contents, at its end.
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "explorador" & Guid.NewGuid().ToString("N"))).FullName
    End Function

    ' Selects the nodes from the drive that holds ruta down to ruta's own, as a user clicks them.
    Private Function Seleccionar(f As Form1, ruta As String) As TreeNode
        ' Picks the drive node whose Tag is the longest prefix of ruta. With drives "/" and
        ' "/media/usb", the path "/media/usb/a" matches both and the longer one wins. Last throws
        ' if no drive matches.
        Dim nodo As TreeNode = f.tn.Nodes(0).Nodes.Cast(Of TreeNode)().Where(Function(n) ruta.StartsWith(n.Tag)).OrderBy(Function(n) n.Tag.Length).Last()
        Dim actual As String = nodo.Tag
        f.tn.SelectedNode = nodo
        ' Walks the rest of the path one folder at a time. With drive "/" and ruta "/tmp/x", the
        ' rest is "tmp/x", which gives "tmp" and then "x". RemoveEmptyEntries drops the blank
        ' piece that a leading or doubled separator would give.
        For Each parte In ruta.Substring(actual.Length).Split(New Char() {IO.Path.DirectorySeparatorChar}, StringSplitOptions.RemoveEmptyEntries)
            actual = IO.Path.Combine(actual, parte)
            ' First throws unless selecting the parent node has already added a child whose Tag
            ' equals the path built so far, so each step depends on the selection made just before
            ' it.
            nodo = nodo.Nodes.Cast(Of TreeNode)().First(Function(n) n.Tag = actual)
            f.tn.SelectedNode = nodo
        Next
        Return nodo
    End Function

    Private Function Listados(f As Form1) As String()
        ' Sorted because the tests check which files appear, not the order the list shows them in.
        Return f.lvFics.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).OrderBy(Function(t) t).ToArray()
    End Function

    <Fact>
    Public Sub ElProgramaArrancaYSigueAbierto()
        ' Starts the built program under mono in a separate process. Standard error is redirected
        ' so its text can become the failure message.
        Dim psi As New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ExploradorDeDisco.exe") & """") With {.UseShellExecute = False, .RedirectStandardError = True}
        Using p As Process = Process.Start(psi)
            ' WaitForExit returns False if the process is still running after 4 seconds, which is
            ' the result this test wants.
            Dim vivo As Boolean = Not p.WaitForExit(4000)
            If vivo Then p.Kill()
            Assert.True(vivo, p.StandardError.ReadToEnd())
        End Using
    End Sub

    <Fact>
    Public Sub ElArbolMuestraUnaUnidadPorNodo()
        Using f As Form1 = Abrir()
            ' One root node with every drive beneath it, in the order GetDrives returns them.
            Assert.Equal(1, f.tn.Nodes.Count)
            Assert.Equal("Mi Equipo", f.tn.Nodes(0).Text)
            Assert.Equal(IO.DriveInfo.GetDrives().Select(Function(d) d.RootDirectory.FullName),
                         f.tn.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
        End Using
    End Sub

    <Fact>
    Public Sub SeleccionarUnaCarpetaListaSusArchivos()
        Dim raiz As String = CarpetaTemporal()
        Dim a As String = IO.Directory.CreateDirectory(IO.Path.Combine(raiz, "a")).FullName
        Dim b As String = IO.Directory.CreateDirectory(IO.Path.Combine(raiz, "b")).FullName
        IO.Directory.CreateDirectory(IO.Path.Combine(a, "sub"))
        For Each archivo In {"a/1.txt", "a/2.txt", "b/3.txt"}
            IO.File.WriteAllText(IO.Path.Combine(raiz, archivo), "")
        Next
        Using f As Form1 = Abrir()
            Seleccionar(f, a)
            ' Only the files directly inside a are listed; the subfolder "sub" does not appear.
            Assert.Equal({IO.Path.Combine(a, "1.txt"), IO.Path.Combine(a, "2.txt")}, Listados(f))
            Seleccionar(f, b)
            Assert.Equal({IO.Path.Combine(b, "3.txt")}, Listados(f))
            ' The root node stands for no folder, so selecting it must empty the file list.
            f.tn.SelectedNode = f.tn.Nodes(0)
            Assert.Empty(Listados(f))
        End Using
        IO.Directory.Delete(raiz, True)
    End Sub

    <Fact>
    Public Sub LasSubcarpetasSeMuestranConSuNombreEntero()
        Dim raiz As String = CarpetaTemporal()
        IO.Directory.CreateDirectory(IO.Path.Combine(raiz, "uno"))
        IO.Directory.CreateDirectory(IO.Path.Combine(raiz, "dos.tres"))
        Using f As Form1 = Abrir()
            Dim hijos = Seleccionar(f, raiz).Nodes.Cast(Of TreeNode)().OrderBy(Function(n) n.Text).ToArray()
            Assert.Equal({"dos.tres", "uno"}, hijos.Select(Function(n) n.Text))
            Assert.Equal({IO.Path.Combine(raiz, "dos.tres"), IO.Path.Combine(raiz, "uno")}, hijos.Select(Function(n) n.Tag))
        End Using
        IO.Directory.Delete(raiz, True)
    End Sub

    <Fact>
    Public Sub UnaCarpetaBorradaNoRecibeNodosNiArchivos()
        Dim raiz As String = CarpetaTemporal()
        Dim borrada As String = IO.Directory.CreateDirectory(IO.Path.Combine(raiz, "borrada")).FullName
        Using f As Form1 = Abrir()
            Dim nodo As TreeNode = Seleccionar(f, raiz).Nodes(0)
            ' The folder is removed after its node exists, so selecting the node finds nothing on
            ' disk.
            IO.Directory.Delete(borrada)
            f.tn.SelectedNode = nodo
            Assert.Equal(0, nodo.Nodes.Count)
            Assert.Empty(Listados(f))
        End Using
        IO.Directory.Delete(raiz, True)
    End Sub

    <Fact>
    Public Sub ElegirUnaUnidadEnElComboLaSeleccionaEnElArbol()
        Using f As Form1 = Abrir()
            Dim unidades = f.tn.Nodes(0).Nodes.Cast(Of TreeNode)().ToArray()
            Assert.Equal(unidades.Select(Function(n) n.Text), f.cmbUnidades.Items.Cast(Of String)())
            f.cmbUnidades.SelectedIndex = 0
            Assert.Same(unidades(0), f.tn.SelectedNode)
            ' Choosing a drive in the combo fills that drive's node with one child per directory
            ' on the drive.
            Assert.Equal(IO.Directory.GetDirectories(unidades(0).Tag).Length, unidades(0).Nodes.Count)
        End Using
    End Sub

End Class
