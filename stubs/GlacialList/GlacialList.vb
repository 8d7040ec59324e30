' Stand-in for GlacialComponents' GlacialList, an outside list control no registry serves, written
' from what pcGuardIT's plug-ins call: columns with check boxes, images or a ComboBox editor, rows
' with their own colour, a selection, and the ItemChangedEvent raised when an edit is committed.
Imports System.Collections
Imports System.Drawing
Imports System.Windows.Forms

Namespace GlacialComponents.Controls.Common

    Public Enum SortTypes
        [String] = 2
    End Enum

    Public Enum ItemComparerTypes
        [Integer] = 2
    End Enum

    Public Enum ActivatedEmbeddedTypes
        ComboBox = 3
    End Enum

End Namespace

Namespace GlacialComponents.Controls

    Public Enum GLControlStyles
        XP = 1
        FlatControl = 2
    End Enum

    Public Enum GLGridTypes
        gridNone = 0
        None = 0
    End Enum

    Public Class GLColumn
        Public Name As String = ""
        Public Text As String = ""
        Public Width As Integer = 100
        Public Visible As Boolean = True
        Public TextAlignment As ContentAlignment = ContentAlignment.MiddleLeft
        Public CheckBoxes As Boolean = False
        Public CheckBoxAlign As HorizontalAlignment = HorizontalAlignment.Left
        Public SortType As Common.SortTypes
        Public ItemComparerType As Common.ItemComparerTypes
        Public ActivatedEmbeddedType As Common.ActivatedEmbeddedTypes
    End Class

    Public Class GLColumnCollection
        Inherits CollectionBase

        Private ReadOnly _list As GlacialList

        Friend Sub New(ByVal list As GlacialList)
            _list = list
        End Sub

        Default Public ReadOnly Property Item(ByVal intIndex As Integer) As GLColumn
            Get
                Return CType(List(intIndex), GLColumn)
            End Get
        End Property

        Public Sub AddRange(ByVal columns() As GLColumn)
            For Each column As GLColumn In columns
                List.Add(column)
            Next
            _list.Invalidate()
        End Sub
    End Class

    Public Class GLSubItem
        Public Text As String = ""
        Public Checked As Boolean = False
        ''' <summary>-1: no image.</summary>
        Public ImageIndex As Integer = -1
        Public Selected As Boolean = False
    End Class

    Public Class GLSubItemCollection
        Inherits CollectionBase

        Default Public ReadOnly Property Item(ByVal intIndex As Integer) As GLSubItem
            Get
                Return CType(List(intIndex), GLSubItem)
            End Get
        End Property

        Public Sub Add(ByVal subItem As GLSubItem)
            List.Add(subItem)
        End Sub
    End Class

    Public Class GLItem
        Public SubItems As New GLSubItemCollection
        Public Tag As Object
        ''' <summary>The text colour of the whole row; Empty: the list's own.</summary>
        Public ForeColor As Color = Color.Empty
    End Class

    Public Class GLItemCollection
        Inherits CollectionBase

        Private ReadOnly _list As GlacialList

        Friend Sub New(ByVal list As GlacialList)
            _list = list
        End Sub

        Default Public ReadOnly Property Item(ByVal intIndex As Integer) As GLItem
            Get
                Return CType(List(intIndex), GLItem)
            End Get
        End Property

        Public Sub Add(ByVal item As GLItem)
            List.Add(item)
            _list.ItemsChanged()
        End Sub

        Public Overloads Sub Remove(ByVal intIndex As Integer)
            List.RemoveAt(intIndex)
            _list.ItemsChanged()
        End Sub

        Protected Overrides Sub OnClear()
            _list.SelectedIndicies.Clear()
        End Sub

        Protected Overrides Sub OnClearComplete()
            _list.ItemsChanged()
        End Sub
    End Class

    Public Class GLChangedEventArgs
        Inherits EventArgs

        Public ReadOnly Item As GLItem

        Public Sub New(ByVal changedItem As GLItem)
            Item = changedItem
        End Sub
    End Class

    Public Delegate Sub ChangedEventHandler(ByVal source As Object, ByVal e As GLChangedEventArgs)

    ''' <summary>A header row, then one row an item and one cell a column.</summary>
    Public Class GlacialList
        Inherits Control

        Public Event ItemChangedEvent As ChangedEventHandler

        Public ReadOnly Columns As GLColumnCollection
        Public ReadOnly Items As GLItemCollection
        ''' <summary>Indexes of the selected rows.</summary>
        Public ReadOnly SelectedIndicies As New ArrayList

        Public AlternateBackground As Color = Color.Empty
        Public GridColor As Color = SystemColors.Control
        Public HotTrackingColor As Color = SystemColors.Highlight
        Public SelectedTextColor As Color = SystemColors.HighlightText
        Public SelectionColor As Color = SystemColors.Highlight
        Public UnfocusedSelectionColor As Color = SystemColors.Control
        Public AutoHeight As Boolean = True
        Public HideSelection As Boolean = False
        Public HotColumnTracking As Boolean = False
        ''' <summary>
        ''' Never read in this stub, so no row is highlighted under the mouse, unlike GlacialList,
        ''' which highlights the row under the pointer when this is True.
        ''' </summary>
        Public HotItemTracking As Boolean = False
        Public Selectable As Boolean = True
        Public ControlStyle As GLControlStyles
        ''' <summary>
        ''' Stored but never read in this stub, so no grid lines are drawn whatever its value,
        ''' unlike GlacialList, which draws lines between cells according to it.
        ''' </summary>
        Public GridTypes As GLGridTypes
        Public ImageList As ImageList

        Private _intItemHeight As Integer = 18
        Private _bShowBorder As Boolean = True
        Private ReadOnly _scrollBar As New VScrollBar
        Private _editor As ComboBox
        Private _editedSubItem As GLSubItem
        Private _editedItem As GLItem

        Public Sub New()
            Columns = New GLColumnCollection(Me)
            Items = New GLItemCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.DoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = SystemColors.Window
            _scrollBar.Dock = DockStyle.Right
            _scrollBar.Visible = False
            AddHandler _scrollBar.ValueChanged, Sub() Invalidate()
            Controls.Add(_scrollBar)
        End Sub

        Public Property ItemHeight() As Integer
            Get
                Return _intItemHeight
            End Get
            Set(ByVal Value As Integer)
                _intItemHeight = Math.Max(Value, 8)
                ItemsChanged()
            End Set
        End Property

        Public Property ShowBorder() As Boolean
            Get
                Return _bShowBorder
            End Get
            Set(ByVal Value As Boolean)
                _bShowBorder = Value
                Invalidate()
            End Set
        End Property

        Public Sub EndUpdate()
            ItemsChanged()
        End Sub

        Friend Sub ItemsChanged()
            Dim intVisibleRows As Integer = Math.Max((ClientSize.Height - _intItemHeight) \ _intItemHeight, 0)
            _scrollBar.Visible = Items.Count > intVisibleRows
            _scrollBar.Maximum = Math.Max(Items.Count - 1, 0)
            _scrollBar.LargeChange = Math.Max(intVisibleRows, 1)
            If _scrollBar.Value > _scrollBar.Maximum Then _scrollBar.Value = _scrollBar.Maximum
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            ItemsChanged()
        End Sub

        Private ReadOnly Property FirstRow() As Integer
            Get
                Return If(_scrollBar.Visible, _scrollBar.Value, 0)
            End Get
        End Property

        ''' <summary>The row under a point of the list, or Nothing off the rows.</summary>
        Public Function GetItemAt(ByVal x As Integer, ByVal y As Integer) As GLItem
            Dim intRow As Integer = RowAt(y)
            If intRow < 0 Then Return Nothing
            Return Items(intRow)
        End Function

        Private Function RowAt(ByVal y As Integer) As Integer
            If y < _intItemHeight Then Return -1
            Dim intRow As Integer = FirstRow + (y - _intItemHeight) \ _intItemHeight
            If intRow >= Items.Count Then Return -1
            Return intRow
        End Function

        Private Function CellBounds(ByVal intRow As Integer, ByVal intColumn As Integer) As Rectangle
            Dim intLeft As Integer = 0
            For i As Integer = 0 To intColumn - 1
                If Columns(i).Visible Then intLeft += Columns(i).Width
            Next
            Return New Rectangle(intLeft, _intItemHeight * (1 + intRow - FirstRow), Columns(intColumn).Width, _intItemHeight)
        End Function

        Private Function ColumnAt(ByVal x As Integer) As Integer
            Dim intLeft As Integer = 0
            For i As Integer = 0 To Columns.Count - 1
                If Columns(i).Visible Then
                    If x >= intLeft AndAlso x < intLeft + Columns(i).Width Then Return i
                    intLeft += Columns(i).Width
                End If
            Next
            Return -1
        End Function

        ''' <summary>
        ''' A click in a check-box cell ticks it before Click is raised; a click in an editor column
        ''' opens its ComboBox on the cell.
        ''' </summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Focus()
            Dim intRow As Integer = RowAt(e.Y)
            Dim intColumn As Integer = ColumnAt(e.X)
            If intRow >= 0 AndAlso e.Button = MouseButtons.Left Then
                If Selectable Then
                    SelectedIndicies.Clear()
                    SelectedIndicies.Add(intRow)
                End If
                If intColumn >= 0 AndAlso intColumn < Items(intRow).SubItems.Count Then
                    Dim subItem As GLSubItem = Items(intRow).SubItems(intColumn)
                    If Columns(intColumn).CheckBoxes Then
                        subItem.Checked = Not subItem.Checked
                    ElseIf Columns(intColumn).ActivatedEmbeddedType = Common.ActivatedEmbeddedTypes.ComboBox Then
                        StartEdit(Items(intRow), subItem, CellBounds(intRow, intColumn))
                    End If
                End If
                Invalidate()
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Private Sub StartEdit(ByVal item As GLItem, ByVal subItem As GLSubItem, ByVal rectCell As Rectangle)
            EndEdit()
            _editedItem = item
            _editedSubItem = subItem
            _editor = New ComboBox
            _editor.Bounds = rectCell
            _editor.Text = subItem.Text
            AddHandler _editor.SelectionChangeCommitted, Sub() EndEdit()
            AddHandler _editor.LostFocus, Sub() EndEdit()
            Controls.Add(_editor)
            _editor.Focus()
        End Sub

        ''' <summary>The editor's text goes back to its cell, and the row is reported changed.</summary>
        Private Sub EndEdit()
            If _editor Is Nothing Then Return
            Dim editor As ComboBox = _editor
            _editor = Nothing
            _editedSubItem.Text = editor.Text
            Controls.Remove(editor)
            editor.Dispose()
            RaiseEvent ItemChangedEvent(Me, New GLChangedEventArgs(_editedItem))
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            If _scrollBar.Visible Then
                _scrollBar.Value = Math.Max(0, Math.Min(_scrollBar.Maximum, _scrollBar.Value - Math.Sign(e.Delta) * 3))
            End If
            MyBase.OnMouseWheel(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            If BackgroundImage IsNot Nothing Then
                g.DrawImage(BackgroundImage, ClientRectangle)
            End If
            Dim rectHeader As New Rectangle(0, 0, ClientSize.Width, _intItemHeight)
            g.FillRectangle(SystemBrushes.Control, rectHeader)
            For intColumn As Integer = 0 To Columns.Count - 1
                If Columns(intColumn).Visible AndAlso Columns(intColumn).Width > 0 Then
                    Dim rectCell As Rectangle = CellBounds(FirstRow - 1, intColumn)
                    ControlPaint.DrawBorder3D(g, rectCell, Border3DStyle.Etched)
                    DrawText(g, Columns(intColumn).Text, rectCell, Columns(intColumn).TextAlignment, SystemColors.ControlText)
                End If
            Next
            For intRow As Integer = FirstRow To Items.Count - 1
                Dim item As GLItem = Items(intRow)
                Dim rectRow As New Rectangle(0, _intItemHeight * (1 + intRow - FirstRow), ClientSize.Width, _intItemHeight)
                If rectRow.Top > ClientSize.Height Then Exit For
                Dim clrText As Color = If(item.ForeColor.IsEmpty, ForeColor, item.ForeColor)
                If SelectedIndicies.Contains(intRow) AndAlso (Focused Or Not HideSelection) Then
                    Using brush As New SolidBrush(If(Focused, SelectionColor, UnfocusedSelectionColor))
                        g.FillRectangle(brush, rectRow)
                    End Using
                    If Focused Then clrText = SelectedTextColor
                End If
                For intColumn As Integer = 0 To Math.Min(Columns.Count, item.SubItems.Count) - 1
                    Dim column As GLColumn = Columns(intColumn)
                    If Not column.Visible OrElse column.Width <= 0 Then Continue For
                    Dim subItem As GLSubItem = item.SubItems(intColumn)
                    Dim rectCell As Rectangle = CellBounds(intRow, intColumn)
                    If column.CheckBoxes Then
                        Dim intBox As Integer = Math.Min(13, _intItemHeight - 2)
                        Dim intX As Integer = rectCell.Left + 2
                        If column.CheckBoxAlign = HorizontalAlignment.Center Then intX = rectCell.Left + (rectCell.Width - intBox) \ 2
                        If column.CheckBoxAlign = HorizontalAlignment.Right Then intX = rectCell.Right - intBox - 2
                        ControlPaint.DrawCheckBox(g, intX, rectCell.Top + (rectCell.Height - intBox) \ 2, intBox, intBox, If(subItem.Checked, ButtonState.Checked, ButtonState.Normal))
                        Continue For
                    End If
                    If subItem.ImageIndex >= 0 AndAlso ImageList IsNot Nothing AndAlso subItem.ImageIndex < ImageList.Images.Count Then
                        Dim img As Image = ImageList.Images(subItem.ImageIndex)
                        g.DrawImage(img, rectCell.Left + 2, rectCell.Top + (rectCell.Height - img.Height) \ 2, img.Width, img.Height)
                        rectCell = New Rectangle(rectCell.Left + img.Width + 4, rectCell.Top, Math.Max(rectCell.Width - img.Width - 4, 0), rectCell.Height)
                    End If
                    DrawText(g, subItem.Text, rectCell, column.TextAlignment, clrText)
                Next
            Next
            If _bShowBorder Then
                ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.Sunken)
            End If
            MyBase.OnPaint(e)
        End Sub

        Private Sub DrawText(ByVal g As Graphics, ByVal strText As String, ByVal rectCell As Rectangle, ByVal alignment As ContentAlignment, ByVal clrText As Color)
            Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.SingleLine
            Select Case alignment
                Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter
                    flags = flags Or TextFormatFlags.HorizontalCenter
                Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                    flags = flags Or TextFormatFlags.Right
            End Select
            TextRenderer.DrawText(g, strText, Font, rectCell, clrText, flags)
        End Sub
    End Class

End Namespace
