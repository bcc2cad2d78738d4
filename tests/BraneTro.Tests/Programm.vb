Imports System.Reflection
Imports Hauptfenster = BraneTro.BraneTro.frmSepaForm

''' <summary>
''' Test helper: starts the main window as My.Application does, opens files through Datei /
''' Öffnen and clicks the explorer bar, the buttons and the tree the way a user does.
''' </summary>
Public Module Programm

    ''' <summary>New and Show, as the start does: Load runs the licence check (answered by Dialoge).</summary>
    Public Function Starte() As Hauptfenster
        Dim f As New Hauptfenster
        f.Show()
        Warte(200)
        Return f
    End Function

    ''' <summary>A fresh copy of a test file in its own temp folder.</summary>
    Public Function Daten(ByVal name As String) As String
        Dim ordner As String = Path.Combine(Path.GetTempPath, "branetro-test-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(ordner)
        Dim ziel As String = Path.Combine(ordner, name)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", name), ziel)
        Return ziel
    End Function

    ''' <summary>Datei / Öffnen with the file dialog answered by the path.</summary>
    Public Function Oeffne(ByVal pfad As String, Optional ByVal f As Hauptfenster = Nothing) As Hauptfenster
        If f Is Nothing Then f = Starte()
        Datei(pfad)
        KlickeItem(f, "datei", "openXML")
        Warte(200)
        Return f
    End Function

    ''' <summary>A left click on the middle of an explorer bar group header or item.</summary>
    Public Sub Klicke(ByVal bar As ScrollableControl, ByVal ziel As Object)
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim r As Rectangle = CType(bar.GetType().GetField("m_rects", flags).GetValue(bar), IDictionary)(ziel)
        Dim p As New Point(r.X + r.Width \ 2 + bar.AutoScrollPosition.X, r.Y + r.Height \ 2 + bar.AutoScrollPosition.Y)
        bar.GetType().GetMethod("OnMouseClick", flags).Invoke(bar, {New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0)})
        Warte(50)
    End Sub

    Public Sub KlickeItem(ByVal f As Form, ByVal gruppe As String, ByVal item As String)
        Dim bar = Feld(f, "exBar")
        bar.Groups(gruppe).Expanded = True
        Warte(20)
        Klicke(bar, bar.Groups(gruppe).Items(item))
    End Sub

    Public Sub KlickeGruppe(ByVal f As Form, ByVal gruppe As String)
        Dim bar = Feld(f, "exBar")
        Klicke(bar, bar.Groups(gruppe))
    End Sub

    Public Function ItemAn(ByVal f As Form, ByVal gruppe As String, ByVal item As String) As Boolean
        Return Feld(f, "exBar").Groups(gruppe).Items(item).Settings.Enabled <> Global.Infragistics.Win.DefaultableBoolean.False
    End Function

    Public Function Baum(ByVal f As Form) As TreeView
        Return DirectCast(Feld(f, "m_aTreeView"), TreeView)
    End Function

    ''' <summary>Selects a node as a click on it does, and returns it.</summary>
    Public Function Waehle(ByVal f As Form, ByVal ParamArray pfad() As Integer) As TreeNode
        Dim n As TreeNode = Baum(f).Nodes(0)
        For Each i As Integer In pfad
            n = n.Nodes(i)
        Next
        Baum(f).SelectedNode = n
        Warte(30)
        Return n
    End Function

    ''' <summary>A mouse button pressed and released over a node of the tree, or with Nothing over the empty space below them.</summary>
    Public Sub MausAufKnoten(ByVal f As Form, ByVal knoten As TreeNode, ByVal taste As MouseButtons)
        Dim tree As TreeView = Baum(f)
        Dim p As New Point(5, tree.ClientSize.Height - 3)
        If knoten IsNot Nothing Then
            knoten.EnsureVisible()
            Warte(30)
            p = New Point(knoten.Bounds.X + 5, knoten.Bounds.Y + knoten.Bounds.Height \ 2)
        End If
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim args As New MouseEventArgs(taste, 1, p.X, p.Y, 0)
        GetType(Control).GetMethod("OnMouseDown", flags).Invoke(tree, {args})
        GetType(Control).GetMethod("OnMouseUp", flags).Invoke(tree, {args})
        Warte(50)
    End Sub

    ''' <summary>A click on the first button beside an editor (EditorButtonClick).</summary>
    Public Sub DrueckeKnopf(ByVal editor As Control)
        Dim knopf As Control = editor.Controls.Cast(Of Control)().First(Function(c) c.Visible)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(knopf, {EventArgs.Empty})
        Warte(50)
    End Sub

    Public Function IstOrange(ByVal feldObjekt As Object) As Boolean
        Return feldObjekt.Appearance.BackColor.ToArgb() = Color.Orange.ToArgb()
    End Function

End Module
