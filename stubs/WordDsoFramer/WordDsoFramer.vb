' Stand-in for Microsoft Word's object model (Microsoft.Office.Interop.Word) and the DSOFramer
' ActiveX control (AxDSOFramer), which can't be had here. A document is one table of rows of two
' cells, each with its text and pictures, read from a UTF-8 text file: one row a line, the cells
' separated by a tab. Only the members that TestOnlineSupport calls are here.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms

Namespace Microsoft.Office.Interop.Word

    Public Enum WdMovementType
        wdMove = 0
        wdExtend = 1
    End Enum

    Public Enum WdRowAlignment
        wdAlignRowLeft = 0
        wdAlignRowCenter = 1
        wdAlignRowRight = 2
    End Enum

    Public Enum WdRulerStyle
        wdAdjustNone = 0
    End Enum

    Friend Class CellContent
        Friend Text As String = ""
        Friend ReadOnly Pictures As New List(Of Image)

        Friend Function Clone() As CellContent
            Dim c As New CellContent With {.Text = Text}
            c.Pictures.AddRange(Pictures)
            Return c
        End Function
    End Class

    Public Class Application
        Friend Doc As Document
        Private ReadOnly bars As New Dictionary(Of Integer, CommandBar)

        Friend Sub New(ByVal doc As Document)
            Me.Doc = doc
            Selection = New Selection(doc.Table)
        End Sub

        Public ReadOnly Property ActiveDocument() As Document
            Get
                Return Doc
            End Get
        End Property

        Public ReadOnly Property Selection() As Selection

        Public ReadOnly Property CommandBars(ByVal index As Integer) As CommandBar
            Get
                ' Word raises an error for a command bar index that does not exist; here any index
                ' gives a bar, made on first use, and its Visible flag changes nothing on screen.
                If Not bars.ContainsKey(index) Then bars(index) = New CommandBar
                Return bars(index)
            End Get
        End Property
    End Class

    Public Class CommandBar
        Public Property Visible() As Boolean = True
    End Class

    Public Class Document
        Friend ReadOnly Table As New Table

        Friend Sub New(ByVal path As String)
            For Each line As String In File.ReadAllLines(path, System.Text.Encoding.UTF8)
                Dim cells As String() = line.Split(ControlChars.Tab)
                Table.RowList.Add({New CellContent With {.Text = cells(0)},
                                   New CellContent With {.Text = If(cells.Length > 1, cells(1), "")}})
            Next
            Application = New Application(Me)
        End Sub

        Public ReadOnly Property Application() As Application

        Public ReadOnly Property Tables(ByVal index As Integer) As Table
            Get
                If index <> 1 Then Throw New ArgumentOutOfRangeException("index", "The document holds one table.")
                Return Table
            End Get
        End Property
    End Class

    Public Class Table
        Friend ReadOnly RowList As New List(Of CellContent())
        Friend ReadOnly Widths As Single() = {65, 420}
        Friend Selection As Selection
        Friend Event Changed()

        Public ReadOnly Property Rows() As New Rows(Me)

        Public ReadOnly Property Columns(ByVal index As Integer) As Column
            Get
                Return New Column(Me, index)
            End Get
        End Property

        Public Function Cell(ByVal row As Integer, ByVal column As Integer) As Cell
            Return New Cell(Me, RowList(row - 1)(column - 1), row)
        End Function

        Friend Sub OnChanged()
            RaiseEvent Changed()
        End Sub
    End Class

    Public Class Rows
        Private ReadOnly table As Table

        Friend Sub New(ByVal table As Table)
            Me.table = table
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return table.RowList.Count
            End Get
        End Property

        ''' <summary>
        ''' Both values are stored but ignored when the control draws, while Word moves the table by
        ''' them.
        ''' </summary>
        Public Property Alignment() As WdRowAlignment
        Public Property LeftIndent() As Single
    End Class

    Public Class Column
        Private ReadOnly table As Table
        Private ReadOnly index As Integer

        Friend Sub New(ByVal table As Table, ByVal index As Integer)
            Me.table = table
            Me.index = index
        End Sub

        Public Sub SetWidth(ByVal ColumnWidth As Single, ByVal RulerStyle As WdRulerStyle)
            table.Widths(index - 1) = ColumnWidth
            table.OnChanged()
        End Sub
    End Class

    Public Class Cell
        Private ReadOnly table As Table
        Private ReadOnly content As CellContent
        Private ReadOnly row As Integer

        Friend Sub New(ByVal table As Table, ByVal content As CellContent, ByVal row As Integer)
            Me.table = table
            Me.content = content
            Me.row = row
        End Sub

        Public ReadOnly Property Range() As Range
            Get
                Return New Range(table, content)
            End Get
        End Property

        ''' <summary>Puts the selection in this cell, so that the next AddPicture goes here.</summary>
        Public Sub [Select]()
            table.Selection.SelectCell(row, content)
        End Sub
    End Class

    Public Class Range
        Private ReadOnly table As Table
        Private ReadOnly content As CellContent

        Friend Sub New(ByVal table As Table, ByVal content As CellContent)
            Me.table = table
            Me.content = content
        End Sub

        ''' <summary>As in Word, a cell's text ends with the end-of-cell mark Chr(13) &amp; Chr(7);
        ''' setting it replaces the cell's text and pictures.</summary>
        Public Property Text() As String
            Get
                Return content.Text & Chr(13) & Chr(7)
            End Get
            Set(ByVal value As String)
                content.Text = value
                content.Pictures.Clear()
                table.OnChanged()
            End Set
        End Property
    End Class

    ''' <summary>The selection moves by table rows: positions 1 to Count are rows, Count + 1 is
    ''' past the table. The selected rows run from the lower end up to the row before the higher
    ''' end.</summary>
    Public Class Selection
        Private ReadOnly table As Table
        Private anchor, active As Integer
        Private target As CellContent
        Private clipboard As New List(Of CellContent())

        Friend Sub New(ByVal table As Table)
            Me.table = table
            anchor = 1
            active = 1
            table.Selection = Me
            InlineShapes = New InlineShapes(Me)
        End Sub

        Public ReadOnly Property InlineShapes() As InlineShapes

        ''' <summary>EndKey(6), wdStory: past the last row.</summary>
        Public Sub EndKey(Optional ByVal Unit As Object = Nothing, Optional ByVal Extend As Object = Nothing)
            ' Unit and Extend are ignored: the selection always goes past the last row and
            ' collapses there, whereas Word's EndKey moves by the unit given, such as wdLine (5)
            ' to the end of the line, and can extend.
            active = table.RowList.Count + 1
            anchor = active
            target = Nothing
        End Sub

        Public Sub MoveDown(Optional ByVal Unit As Object = Nothing, Optional ByVal Count As Object = 1, Optional ByVal Extend As Object = WdMovementType.wdMove)
            Move(CInt(Count), CType(Extend, WdMovementType))
        End Sub

        Public Sub MoveUp(Optional ByVal Unit As Object = Nothing, Optional ByVal Count As Object = 1, Optional ByVal Extend As Object = WdMovementType.wdMove)
            Move(-CInt(Count), CType(Extend, WdMovementType))
        End Sub

        Private Sub Move(ByVal rows As Integer, ByVal extend As WdMovementType)
            ' Unit is ignored and the count is in table rows, clamped to 1 through Count + 1,
            ' whereas Word moves by lines (wdLine) by default.
            active = Math.Max(1, Math.Min(active + rows, table.RowList.Count + 1))
            If extend <> WdMovementType.wdExtend Then anchor = active
            target = Nothing
        End Sub

        ''' <summary>The selection already covers whole rows.</summary>
        Public Sub SelectRow()
        End Sub

        Public Sub Copy()
            Dim first As Integer = Math.Min(anchor, active)
            ' The copied rows go to a list held by this selection, not to the system clipboard as
            ' in Word, so Paste sees only what this selection copied.
            clipboard = New List(Of CellContent())
            For r As Integer = first To Math.Max(anchor, active) - 1
                clipboard.Add({table.RowList(r - 1)(0).Clone(), table.RowList(r - 1)(1).Clone()})
            Next
        End Sub

        ''' <summary>Inserts the copied rows where the selection stands and leaves it after them.</summary>
        Public Sub Paste()
            Dim at As Integer = Math.Min(anchor, active)
            For Each row As CellContent() In clipboard
                table.RowList.Insert(at - 1, {row(0).Clone(), row(1).Clone()})
                at += 1
            Next
            anchor = at
            active = at
            target = Nothing
            table.OnChanged()
        End Sub

        Public Sub PasteSpecial()
            Paste()
        End Sub

        Friend Sub SelectCell(ByVal row As Integer, ByVal content As CellContent)
            anchor = row
            active = row
            target = content
        End Sub

        Friend Sub AddPicture(ByVal path As String)
            ' Word's AddPicture inserts at any selection or given range and returns the new
            ' InlineShape; here the picture only goes into a cell chosen by Cell.Select since the
            ' last move, and nothing is returned.
            If target Is Nothing Then Throw New InvalidOperationException("The selection is not in a cell.")
            ' Read through a stream and copied, so the picture stays after its file is deleted.
            Using fs As New FileStream(path, FileMode.Open, FileAccess.Read)
                Using img As Image = Image.FromStream(fs)
                    target.Pictures.Add(New Bitmap(img))
                End Using
            End Using
            table.OnChanged()
        End Sub
    End Class

    Public Class InlineShapes
        Private ReadOnly selection As Selection

        Friend Sub New(ByVal selection As Selection)
            Me.selection = selection
        End Sub

        Public Sub AddPicture(ByVal FileName As String)
            selection.AddPicture(FileName)
        End Sub
    End Class
End Namespace

Namespace DSOFramer
    Public Enum dsoFileCommandType
        dsoFileClose = 2
        dsoFileSave = 3
    End Enum
End Namespace

Namespace AxDSOFramer
    ''' <summary>Shows the open document's table: text and pictures, column widths in points.</summary>
    Public Class AxFramerControl
        Inherits Panel
        Implements ISupportInitialize

        Private doc As Microsoft.Office.Interop.Word.Document
        Private ReadOnly commands As New Dictionary(Of DSOFramer.dsoFileCommandType, Boolean)

        Public Sub New()
            AutoScroll = True
            DoubleBuffered = True
            BackColor = Color.White
        End Sub

        Public Property OcxState() As AxHost.State
        Public Property Menubar() As Boolean = True
        Public Property Toolbars() As Boolean = True

        Public Property EnableFileCommand(ByVal item As DSOFramer.dsoFileCommandType) As Boolean
            Get
                Return Not commands.ContainsKey(item) OrElse commands(item)
            End Get
            Set(ByVal value As Boolean)
                ' The flag is only stored: this control has no file menu, so, unlike DSOFramer,
                ' where it turns the command off, nothing changes on screen. Menubar and Toolbars
                ' are likewise unused.
                commands(item) = value
            End Set
        End Property

        Public ReadOnly Property ActiveDocument() As Microsoft.Office.Interop.Word.Document
            Get
                Return doc
            End Get
        End Property

        Public Sub Open(ByVal path As String)
            doc = New Microsoft.Office.Interop.Word.Document(path)
            AddHandler doc.Table.Changed, AddressOf Redraw
            Redraw()
        End Sub

        Public Sub Close()
            doc = Nothing
            Redraw()
        End Sub

        Private Sub Redraw()
            If InvokeRequired Then
                BeginInvoke(New MethodInvoker(AddressOf Redraw))
                Return
            End If
            Dim height As Integer = 0
            If doc IsNot Nothing Then
                For Each row As Microsoft.Office.Interop.Word.CellContent() In doc.Table.RowList
                    height += RowHeight(row)
                Next
            End If
            AutoScrollMinSize = New Size(CInt((Widths(0) + Widths(1)) * 4 / 3) + 1, height + 1)
            Invalidate()
        End Sub

        Private ReadOnly Property Widths() As Single()
            Get
                Return If(doc Is Nothing, {65.0F, 420.0F}, doc.Table.Widths)
            End Get
        End Property

        Private Function RowHeight(ByVal row As Microsoft.Office.Interop.Word.CellContent()) As Integer
            Dim h As Integer = Font.Height + 6
            For Each c As Microsoft.Office.Interop.Word.CellContent In row
                Dim ch As Integer = If(c.Text = "", 0, Font.Height) + 6
                For Each p As Image In c.Pictures
                    ch += p.Height + 2
                Next
                h = Math.Max(h, ch)
            Next
            Return h
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If doc Is Nothing Then Return
            Dim g As Graphics = e.Graphics
            Dim y As Integer = AutoScrollPosition.Y
            For Each row As Microsoft.Office.Interop.Word.CellContent() In doc.Table.RowList
                Dim h As Integer = RowHeight(row)
                Dim x As Integer = AutoScrollPosition.X
                For c As Integer = 0 To 1
                    Dim w As Integer = CInt(Widths(c) * 4 / 3)
                    g.DrawRectangle(Pens.Black, x, y, w, h)
                    Dim top As Integer = y + 3
                    If row(c).Text <> "" Then
                        g.DrawString(row(c).Text, Font, Brushes.Black, x + 3, top)
                        top += Font.Height
                    End If
                    For Each p As Image In row(c).Pictures
                        g.DrawImage(p, x + 3, top, p.Width, p.Height)
                        top += p.Height + 2
                    Next
                    x += w
                Next
                y += h
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
