Public Class Form1

    Sub cargarArbol()
        tn.Nodes.Clear()
        cmbUnidades.Items.Clear()
        'definimos el padre "RAIZ" en este caso: MI PC
        Dim Raiz As New TreeNode
        Raiz.ImageIndex = 1
        Raiz.SelectedImageIndex = 1
        Raiz.Tag = "Mi Equipo"
        Raiz.Text = "Mi Equipo"

        'Aqui piden las unidades para meterlas como hijos de arbol
        'y ponemos en cada uno, propiedades: tag text
        tn.Nodes.Add(Raiz)

        Dim Unidades As IO.DriveInfo
        Dim Dirs As TreeNode
        For Each Unidades In IO.DriveInfo.GetDrives
            Dirs = Raiz.Nodes.Add(Unidades.RootDirectory.FullName, Unidades.RootDirectory.FullName)
            With Dirs
                .Tag = Unidades.RootDirectory.FullName
                .Text = Unidades.RootDirectory.FullName
                .StateImageIndex = 0
                .ImageIndex = 2
                .SelectedImageIndex = 2
            End With
            cmbUnidades.Items.Add(Unidades.RootDirectory.FullName)
            Dirs = Nothing
        Next

    End Sub

    Sub ContenidoEnListView(ByVal ruta As String)
        ' Full paths are appended and the list is never cleared here.
        Dim Archivos() As String = IO.Directory.GetFiles(ruta)
        Dim archivo As String
        For Each archivo In Archivos
            lvFics.Items.Add(archivo)
        Next
    End Sub

    Sub SeleccionaNodo(ByVal e As System.Windows.Forms.TreeViewEventArgs)
        If e.Node.GetNodeCount(False) = 0 Then     'Si el NODO-UNIDAD NO DEPENDE DE O NO deBIFURCA DE ALGUN OTRO
            ' Any error from GetDirectories skips the rest, so the node stays empty or only partly
            ' filled, and it is tried again on the next selection.
            On Error Resume Next
            Dim Dirs As TreeNode
            Dim Carpeta As String
            Dim Carpetas() As String = {}
            Carpetas = IO.Directory.GetDirectories(e.Node.Tag)
            For Each Carpeta In Carpetas
                Dirs = New TreeNode
                With Dirs
                    .Tag = Carpeta
                    .StateImageIndex = 0
                    .ImageIndex = 3
                    .SelectedImageIndex = 4
                    ' Text is the folder's whole name, so "C:\a\b.old" shows as "b.old",
                    ' while Tag keeps the full path.
                    .Text = IO.Path.GetFileName(Carpeta)
                    e.Node.Nodes.Add(Dirs)
                End With
                Dirs = Nothing
            Next Carpeta
        End If

    End Sub

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call cargarArbol()
    End Sub

    Private Sub cmbUnidades_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbUnidades.SelectedIndexChanged
        tn.SelectedNode = tn.Nodes(0).Nodes(cmbUnidades.Text)
    End Sub

    Private Sub tn_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tn.AfterSelect
        ' Only a node with no children loads, so a filled node is never reloaded, and a folder
        ' with no subfolders is scanned again on every selection.
        If e.Node.GetNodeCount(True) = 0 Then
            Call SeleccionaNodo(e)
        End If
        lvFics.Items.Clear()
        On Error Resume Next
        Call ContenidoEnListView(e.Node.Tag)

    End Sub

End Class
