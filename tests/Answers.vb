Imports System.Reflection

''' <summary>
''' Answers the dialogs that a click opens, one step a dialog in the order they open, as a user
''' would, and keeps each one's "caption: message". A dialog with no step left is closed.
''' </summary>
Friend Class Answers
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly steps As Queue(Of Action(Of Form))
    Private ReadOnly handled As New HashSet(Of Form)
    Private WithEvents ticker As New Timer With {.Interval = 100}

    Sub New(ParamArray steps() As Action(Of Form))
        Me.steps = New Queue(Of Action(Of Form))(steps)
        ticker.Start()
    End Sub

    Private Sub ticker_Tick(sender As Object, e As EventArgs) Handles ticker.Tick
        For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If TypeOf dialog Is SimpleRipper.SimpleRipper OrElse Not dialog.Visible OrElse Not handled.Add(dialog) Then Continue For
            Dim message = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Seen.Add(dialog.Text & ": " & If(message Is Nothing, "", message.GetValue(dialog)))
            If steps.Count > 0 Then steps.Dequeue()(dialog) Else dialog.Close()
        Next
    End Sub

    Shared Function Find(Of T As Control)(parent As Control, match As Func(Of T, Boolean)) As T
        For Each child As Control In parent.Controls
            If TypeOf child Is T AndAlso match(CType(child, T)) Then Return CType(child, T)
            Dim found = Find(Of T)(child, match)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Shared Function Press(button As String) As Action(Of Form)
        Return Sub(dialog) Find(Of Button)(dialog, Function(b) b.Text = button).PerformClick()
    End Function

    ''' <summary>Types a path into the file dialog's "File name" box and opens it.</summary>
    Shared Function OpenFile(path As String) As Action(Of Form)
        Return Sub(dialog)
                   Find(Of ComboBox)(dialog, Function(c) c.Text = "streamripper.exe").Text = path
                   Press("Open")(dialog)
               End Sub
    End Function

    ''' <summary>Picks a sub-folder of the folder the dialog opened on and clicks OK.</summary>
    Shared Function PickSubfolder(name As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim tree = Find(Of TreeView)(dialog, Function(t) True)
                   tree.SelectedNode.Expand()
                   tree.SelectedNode = tree.SelectedNode.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = name)
                   Press("OK")(dialog)
               End Sub
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub
End Class
