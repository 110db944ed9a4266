' Stand-in for ExpTreeLib (the ExpTree folder tree control, CShItem and SystemImageListManager),
' which no package registry serves. It is a plain stand-in written from the callers: it holds only
' the members that the program uses, and reads the file system through System.IO instead of the
' Windows shell. Paths are used as given (under Mono, MONO_IOMAP=all makes backslashes work).

Imports System.IO

Namespace ExpTreeLib

    ''' <summary>A folder, a file, a disk or "My Computer" (whose folders are the disks).</summary>
    Public Class CShItem
        Implements IComparable

        Public Shared ReadOnly Property StrMyComputer As String = "My Computer"

        Private Enum Tipo
            Computer
            Disco
            Elemento
        End Enum

        Private ReadOnly _path As String
        Private ReadOnly _tipo As Tipo

        Private Sub New(path As String, tipo As Tipo)
            _path = path
            _tipo = tipo
        End Sub

        ''' <summary>The item for a path; StrMyComputer gives the My Computer item.</summary>
        Public Shared Function GetCShItem(path As String) As CShItem
            If path = StrMyComputer Then Return New CShItem(path, Tipo.Computer)
            If Array.IndexOf(Directory.GetLogicalDrives(), path) >= 0 Then Return New CShItem(path, Tipo.Disco)
            Return New CShItem(path, Tipo.Elemento)
        End Function

        Public ReadOnly Property Path As String
            Get
                Return _path
            End Get
        End Property

        Public ReadOnly Property IsFolder As Boolean
            Get
                Return _tipo <> Tipo.Elemento OrElse Directory.Exists(_path)
            End Get
        End Property

        Public ReadOnly Property IsDisk As Boolean
            Get
                Return _tipo = Tipo.Disco
            End Get
        End Property

        Public ReadOnly Property IsFileSystem As Boolean
            Get
                Return _tipo <> Tipo.Computer
            End Get
        End Property

        ''' <summary>The last part of the path (the disks and My Computer show their whole name).</summary>
        Public ReadOnly Property DisplayName As String
            Get
                If _tipo <> Tipo.Elemento Then Return _path
                Dim p As String = _path.TrimEnd("\"c, "/"c)
                If p = "" Then Return _path
                Return p.Substring(p.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)
            End Get
        End Property

        Public Function GetFileName() As String
            Return DisplayName
        End Function

        Public ReadOnly Property TypeName As String
            Get
                Select Case _tipo
                    Case Tipo.Computer
                        Return "System Folder"
                    Case Tipo.Disco
                        Return "Local Disk"
                End Select
                If IsFolder Then Return "File folder"
                Dim estensione As String = IO.Path.GetExtension(DisplayName)
                If estensione.Length > 1 Then Return estensione.Substring(1).ToUpper() & " File"
                Return "File"
            End Get
        End Property

        ''' <summary>Size in bytes of a file; 0 for anything else.</summary>
        Public ReadOnly Property Length As Long
            Get
                If _tipo = Tipo.Elemento AndAlso File.Exists(_path) Then Return New FileInfo(_path).Length
                Return 0
            End Get
        End Property

        ''' <summary>Date.MinValue for My Computer and the disks.</summary>
        Public ReadOnly Property LastWriteTime As Date
            Get
                If _tipo <> Tipo.Elemento Then Return Date.MinValue
                If Directory.Exists(_path) Then Return Directory.GetLastWriteTime(_path)
                Return File.GetLastWriteTime(_path)
            End Get
        End Property

        ''' <summary>The folders directly inside this one, as CShItem.</summary>
        Public Function GetDirectories() As ArrayList
            Dim lista As New ArrayList
            If _tipo = Tipo.Computer Then
                For Each d As String In Directory.GetLogicalDrives()
                    lista.Add(New CShItem(d, Tipo.Disco))
                Next
            Else
                For Each d As String In Directory.GetDirectories(_path)
                    lista.Add(New CShItem(d, Tipo.Elemento))
                Next
            End If
            Return lista
        End Function

        ''' <summary>The files directly inside this folder, as CShItem.</summary>
        Public Function GetFiles() As ArrayList
            Dim lista As New ArrayList
            If _tipo <> Tipo.Computer Then
                For Each f As String In Directory.GetFiles(_path)
                    lista.Add(New CShItem(f, Tipo.Elemento))
                Next
            End If
            Return lista
        End Function

        ''' <summary>Items sort by their name, ignoring case.</summary>
        Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
            Return String.Compare(DisplayName, DirectCast(obj, CShItem).DisplayName, StringComparison.CurrentCultureIgnoreCase)
        End Function

        Public Overrides Function ToString() As String
            Return DisplayName
        End Function
    End Class

    ''' <summary>Two shared image lists (16 and 32 pixels), each with a folder (0) and a file (1).</summary>
    Public Class SystemImageListManager

        Private Shared piccole As ImageList
        Private Shared grandi As ImageList

        Friend Shared ReadOnly Property SmallImageList As ImageList
            Get
                If piccole Is Nothing Then piccole = Crea(16)
                Return piccole
            End Get
        End Property

        Friend Shared ReadOnly Property LargeImageList As ImageList
            Get
                If grandi Is Nothing Then grandi = Crea(32)
                Return grandi
            End Get
        End Property

        Public Shared Sub SetListViewImageList(listView As ListView, large As Boolean, forceLoad As Boolean)
            If large Then
                listView.LargeImageList = LargeImageList
            Else
                listView.SmallImageList = SmallImageList
            End If
        End Sub

        Public Shared Function GetIconIndex(item As CShItem, open As Boolean, small As Boolean) As Integer
            If item.IsFolder Then Return 0
            Return 1
        End Function

        Private Shared Function Crea(lato As Integer) As ImageList
            Dim il As New ImageList With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New Size(lato, lato)}
            Dim k As Single = lato / 16.0!

            Dim cartella As New Bitmap(lato, lato)
            Using g As Graphics = Graphics.FromImage(cartella)
                g.FillRectangle(Brushes.Goldenrod, 1 * k, 2 * k, 6 * k, 3 * k)
                g.FillRectangle(Brushes.Gold, 1 * k, 4 * k, 14 * k, 10 * k)
                g.DrawRectangle(Pens.DarkGoldenrod, 1 * k, 4 * k, 14 * k - 1, 10 * k - 1)
            End Using
            il.Images.Add(cartella)

            Dim documento As New Bitmap(lato, lato)
            Using g As Graphics = Graphics.FromImage(documento)
                g.FillRectangle(Brushes.White, 3 * k, 1 * k, 10 * k, 14 * k)
                g.DrawRectangle(Pens.Gray, 3 * k, 1 * k, 10 * k - 1, 14 * k - 1)
                For r As Integer = 4 To 12 Step 2
                    g.DrawLine(Pens.LightSteelBlue, 5 * k, r * k, 11 * k, r * k)
                Next
            End Using
            il.Images.Add(documento)
            Return il
        End Function
    End Class

    ''' <summary>The folder tree below RootItem; child folders are read when a node expands.</summary>
    Public Class ExpTree
        Inherits UserControl

        Public Event ExpTreeNodeSelected(path As String, item As CShItem)

        Private WithEvents albero As New TreeView
        Private _rootItem As CShItem
        Private selezioneInCorso As Boolean
        ' The node last reported, so that Mono re-selecting it when the handle is made reports nothing.
        Private ultimoNotificato As TreeNode

        ' The root selected by RootItem, reported once the control's window exists and the caller's
        ' code has run (posted to the message loop).
        Private radiceDaNotificare As TreeNode

        Public Sub New()
            albero.Dock = DockStyle.Fill
            albero.HideSelection = False
            albero.ImageList = SystemImageListManager.SmallImageList
            Controls.Add(albero)
            RootItem = CShItem.GetCShItem(CShItem.StrMyComputer)
            ' The starting root is not reported: nobody listens yet.
            radiceDaNotificare = Nothing
            ultimoNotificato = albero.SelectedNode
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If radiceDaNotificare IsNot Nothing Then BeginInvoke(New Action(AddressOf NotificaRadice))
        End Sub

        Private Sub NotificaRadice()
            Dim n As TreeNode = radiceDaNotificare
            radiceDaNotificare = Nothing
            If n IsNot Nothing AndAlso n Is albero.SelectedNode Then Notifica(n)
        End Sub

        ''' <summary>Setting it rebuilds the tree and selects the root; the selection is reported
        ''' through the message loop.</summary>
        Public Property RootItem As CShItem
            Get
                Return _rootItem
            End Get
            Set(value As CShItem)
                _rootItem = value
                albero.BeginUpdate()
                albero.Nodes.Clear()
                Dim radice As TreeNode = NuovoNodo(value)
                albero.Nodes.Add(radice)
                CaricaFigli(radice)
                radice.Expand()
                albero.EndUpdate()
                selezioneInCorso = True
                albero.SelectedNode = radice
                selezioneInCorso = False
                ultimoNotificato = radice
                radiceDaNotificare = radice
                If IsHandleCreated Then BeginInvoke(New Action(AddressOf NotificaRadice))
            End Set
        End Property

        ''' <summary>The item of the selected node, or Nothing.</summary>
        Public ReadOnly Property SelectedItem As CShItem
            Get
                If albero.SelectedNode Is Nothing Then Return Nothing
                Return DirectCast(albero.SelectedNode.Tag, CShItem)
            End Get
        End Property

        ''' <summary>Finds (or adds) the node of a folder below the root, expands it if asked, and selects it.</summary>
        Public Sub ExpandANode(item As CShItem, expand As Boolean)
            If albero.Nodes.Count = 0 Then Return
            Dim destinazione As String = Chiave(item.Path)
            Dim n As TreeNode = albero.Nodes(0)
            Do Until Chiave(DirectCast(n.Tag, CShItem).Path).Equals(destinazione, StringComparison.OrdinalIgnoreCase)
                CaricaFigli(n)
                Dim prossimo As TreeNode = Nothing
                For Each figlio As TreeNode In n.Nodes
                    Dim k As String = Chiave(DirectCast(figlio.Tag, CShItem).Path)
                    If destinazione.Equals(k, StringComparison.OrdinalIgnoreCase) OrElse
                       destinazione.StartsWith(k & "/", StringComparison.OrdinalIgnoreCase) Then
                        prossimo = figlio
                        Exit For
                    End If
                Next
                If prossimo Is Nothing Then
                    ' A folder the tree has not listed (e.g. made after the node was read).
                    prossimo = NuovoNodo(item)
                    n.Nodes.Add(prossimo)
                    n = prossimo
                    Exit Do
                End If
                n = prossimo
            Loop
            If expand Then
                CaricaFigli(n)
                n.Expand()
            End If
            Seleziona(n)
        End Sub

        ' A path to compare: "/" separators and no trailing separator.
        Private Shared Function Chiave(p As String) As String
            Return p.Replace("\"c, "/"c).TrimEnd("/"c)
        End Function

        Private Shared Function NuovoNodo(item As CShItem) As TreeNode
            Dim n As New TreeNode(item.DisplayName, 0, 0) With {.Tag = item}
            ' An empty placeholder child shows the expand sign until the node is read.
            n.Nodes.Add(New TreeNode())
            Return n
        End Function

        ' Replaces the placeholder child with the node's folders.
        Private Shared Sub CaricaFigli(n As TreeNode)
            If n.Nodes.Count = 1 AndAlso n.Nodes(0).Tag Is Nothing Then
                n.Nodes.Clear()
                Try
                    Dim cartelle As ArrayList = DirectCast(n.Tag, CShItem).GetDirectories()
                    cartelle.Sort()
                    For Each c As CShItem In cartelle
                        n.Nodes.Add(NuovoNodo(c))
                    Next
                Catch ex As Exception
                    ' A folder that cannot be read shows no children.
                End Try
            End If
        End Sub

        Private Sub Seleziona(n As TreeNode)
            selezioneInCorso = True
            albero.SelectedNode = n
            selezioneInCorso = False
            Notifica(n)
        End Sub

        Private Sub Notifica(n As TreeNode)
            ultimoNotificato = n
            Dim item As CShItem = DirectCast(n.Tag, CShItem)
            RaiseEvent ExpTreeNodeSelected(item.Path, item)
        End Sub

        Private Sub albero_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles albero.BeforeExpand
            CaricaFigli(e.Node)
        End Sub

        Private Sub albero_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles albero.AfterSelect
            If Not selezioneInCorso AndAlso e.Node IsNot ultimoNotificato AndAlso e.Node IsNot Nothing AndAlso e.Node.Tag IsNot Nothing Then
                Notifica(e.Node)
            End If
        End Sub
    End Class

End Namespace
