' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility), which is not to
' be had here: only the members that the program calls, VB6.GetItemString and VB6.PictureBoxArray.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support
        ''' <summary>The text of item index of a ListBox or ComboBox; "" for an index outside the list.</summary>
        Public Function GetItemString(ByVal list As ListControl, ByVal index As Integer) As String
            Dim items As IList = If(TypeOf list Is ListBox, CType(CType(list, ListBox).Items, IList), CType(list, ComboBox).Items)
            If index < 0 OrElse index >= items.Count Then Return ""
            Return list.GetItemText(items(index))
        End Function
    End Module

    ''' <summary>A control array of picture boxes: element 0 comes from the designer, Load adds the others.</summary>
    Public Class PictureBoxArray
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly boxes As New Dictionary(Of Short, PictureBox)

        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event DragDrop As DragEventHandler
        Public Event DragEnter As DragEventHandler
        Public Event MouseDown As MouseEventHandler

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Short) As PictureBox
            Get
                Return boxes(index)
            End Get
        End Property

        Public Sub SetIndex(ByVal box As PictureBox, ByVal index As Short)
            boxes(index) = box
            AddHandler box.Click, Sub(sender, e) RaiseEvent Click(sender, e)
            AddHandler box.DoubleClick, Sub(sender, e) RaiseEvent DoubleClick(sender, e)
            AddHandler box.DragDrop, Sub(sender, e) RaiseEvent DragDrop(sender, e)
            AddHandler box.DragEnter, Sub(sender, e) RaiseEvent DragEnter(sender, e)
            AddHandler box.MouseDown, Sub(sender, e) RaiseEvent MouseDown(sender, e)
        End Sub

        Public Function GetIndex(ByVal box As Object) As Short
            For Each pair In boxes
                If pair.Value Is box Then Return pair.Key
            Next
            Return -1
        End Function

        ''' <summary>Creates element index, invisible, with element 0's look, in element 0's parent.</summary>
        Public Sub Load(ByVal index As Short)
            Dim first As PictureBox = boxes(0)
            Dim box As New PictureBox With {
                .Size = first.Size, .SizeMode = first.SizeMode, .BorderStyle = first.BorderStyle,
                .Cursor = first.Cursor, .BackColor = first.BackColor, .ForeColor = first.ForeColor,
                .Visible = False}
            first.Parent.Controls.Add(box)
            SetIndex(box, index)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
