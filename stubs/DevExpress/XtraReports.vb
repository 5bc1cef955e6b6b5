' Stand-in for DevExpress.XtraReports.UI (DevExpress reporting). Own code written from the callers.
' CreateDocument lays the report out from its bands and DataSource (a list of objects; bindings name
' their members) into the pages of its PrintingSystem, drawn with the printing system in XtraPrinting.vb.

Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Reflection
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraReports.UI

    Public Enum XRColumnSortOrder
        None
        Ascending
        Descending
    End Enum

    ''' <summary>
    ''' SummaryFunc has only Custom in this stub, whereas DevExpress also defines built-in functions
    ''' such as Sum, Avg, Count, Min and Max.
    ''' </summary>
    Public Enum SummaryFunc
        Custom
    End Enum

    ''' <summary>Kept as set; a summary without a running range prints the label's own value.</summary>
    Public Class XRSummary
        ''' <summary>
        ''' Func is the only setting this stub keeps and it computes nothing, whereas DevExpress's
        ''' XRSummary also has Running and IgnoreNullValues and totals values over a group or the
        ''' whole report.
        ''' </summary>
        Public Property Func As SummaryFunc
    End Class

    Public Class StylePriority
        Public Property UseBorders As Boolean = True
        Public Property UseFont As Boolean = True
        Public Property UseTextAlignment As Boolean = True
    End Class

    ''' <summary>Binds a control property (Text) to a member of the current row.</summary>
    Public Class XRBinding
        Friend ReadOnly PropertyName, DataMember, FormatString As String

        Public Sub New(propertyName As String, dataSource As Object, dataMember As String)
            Me.New(propertyName, dataSource, dataMember, Nothing)
        End Sub

        ''' <summary>
        ''' This stub ignores the dataSource argument and always reads the member from the report's
        ''' current row, whereas a DevExpress binding keeps the data source it is given and reads
        ''' from it.
        ''' </summary>
        Public Sub New(propertyName As String, dataSource As Object, dataMember As String, formatString As String)
            Me.PropertyName = propertyName
            Me.DataMember = dataMember
            Me.FormatString = formatString
        End Sub
    End Class

    Public Class XRBindingCollection
        Inherits DevExpress.Utils.RangeCollection(Of XRBinding)
    End Class

    Public Class GroupField
        Friend ReadOnly FieldName As String
        Friend ReadOnly SortOrder As XRColumnSortOrder

        Public Sub New(fieldName As String)
            Me.New(fieldName, XRColumnSortOrder.Ascending)
        End Sub

        Public Sub New(fieldName As String, sortOrder As XRColumnSortOrder)
            Me.FieldName = fieldName
            Me.SortOrder = sortOrder
        End Sub
    End Class

    Public Class GroupFieldCollection
        Inherits Collection(Of GroupField)
    End Class

    ''' <summary>A field computed from an expression: [member], 'text' and Iif(condition, a, b).</summary>
    Public Class CalculatedField
        Inherits Component

        Public Property Name As String
        Public Property Expression As String = ""

        Friend Function Evaluate(report As XtraReportBase, row As Object) As Object
            Dim pos As Integer = 0
            Return Parse(report, row, pos)
        End Function

        Private Function Parse(report As XtraReportBase, row As Object, ByRef pos As Integer) As Object
            SkipSpaces(pos)
            Dim ch As Char = Expression(pos)
            If ch = "["c Then
                Dim close As Integer = Expression.IndexOf("]"c, pos)
                Dim member As String = Expression.Substring(pos + 1, close - pos - 1)
                pos = close + 1
                Return report.GetValue(row, member)
            ElseIf ch = "'"c Then
                Dim text As New System.Text.StringBuilder()
                pos += 1
                Do
                    If Expression(pos) = "'"c Then
                        If pos + 1 < Expression.Length AndAlso Expression(pos + 1) = "'"c Then
                            text.Append("'"c)
                            pos += 2
                        Else
                            pos += 1
                            Return text.ToString()
                        End If
                    Else
                        text.Append(Expression(pos))
                        pos += 1
                    End If
                Loop
            Else
                Dim start As Integer = pos
                While pos < Expression.Length AndAlso Char.IsLetter(Expression(pos))
                    pos += 1
                End While
                Dim name As String = Expression.Substring(start, pos - start)
                Dim args As New List(Of Object)
                SkipSpaces(pos)
                pos += 1 ' (
                Do
                    args.Add(Parse(report, row, pos))
                    SkipSpaces(pos)
                    pos += 1 ' , or )
                Loop While Expression(pos - 1) = ","c
                ' This stub parses only bracketed members, quoted text and Iif calls, and any
                ' other function name throws NotSupportedException here. DevExpress's expression
                ' language also has operators, number literals and many more functions, none of
                ' which this parser handles.
                If Not name.Equals("Iif", StringComparison.OrdinalIgnoreCase) Then Throw New NotSupportedException("Expression function " & name)
                Dim condition As Boolean = args(0) IsNot Nothing AndAlso Not TypeOf args(0) Is DBNull AndAlso CBool(args(0))
                Return If(condition, args(1), args(2))
            End If
        End Function

        Private Sub SkipSpaces(ByRef pos As Integer)
            While pos < Expression.Length AndAlso Char.IsWhiteSpace(Expression(pos))
                pos += 1
            End While
        End Sub
    End Class

    Public Class CalculatedFieldCollection
        Inherits DevExpress.Utils.RangeCollection(Of CalculatedField)
    End Class

    ' ---------------------------------------------------------------- controls

    Public Class XRControl
        Inherits Component

        Public Property Name As String
        Public Property Text As String = ""
        Public Property LocationFloat As PointFloat
        Public Property SizeF As SizeF = New SizeF(100, 23)
        Public Property Padding As PaddingInfo
        Public Property Font As Font
        Public Property Borders As BorderSide
        Public Property TextAlignment As TextAlignment = TextAlignment.TopLeft
        Public ReadOnly Property StylePriority As New StylePriority
        Public ReadOnly Property DataBindings As New XRBindingCollection
        Friend Band As Band

        Public Event BeforePrint As PrintEventHandler

        ''' <summary>Applies the bindings for the current row, raises BeforePrint and returns the brick
        ''' at the control's place (Y relative to the band), grown to fit its text; Nothing if cancelled.</summary>
        Friend Overridable Function CreateBrick(report As XtraReportBase) As TextBrick
            For Each b As XRBinding In DataBindings
                If b.PropertyName = "Text" Then Text = FormatValue(report.GetValue(report.CurrentRow, b.DataMember), b.FormatString)
            Next
            Dim e As New PrintEventArgs()
            RaiseEvent BeforePrint(Me, e)
            If e.Cancel Then Return Nothing
            Dim brick As New TextBrick(Borders, 1, Color.Black, Color.Transparent, Color.Black) With {.Text = If(Text, ""), .Font = EffectiveFont()}
            brick.Padding = Padding
            brick.Alignment = TextAlignment
            Dim inner As RectangleF = Padding.Inner(New RectangleF(0, 0, SizeF.Width, SizeF.Height))
            Dim needed As Single = PageLayout.TextHeight(brick.Text, brick.Font, inner.Width) + SizeF.Height - inner.Height
            brick.Rect = New RectangleF(LocationFloat.X, LocationFloat.Y, SizeF.Width, Math.Max(SizeF.Height, needed))
            Return brick
        End Function

        Friend Function EffectiveFont() As Font
            If Font IsNot Nothing Then Return Font
            Return If(Band Is Nothing, PageLayout.DefaultFont, Band.EffectiveFont())
        End Function

        Friend Shared Function FormatValue(value As Object, format As String) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If String.IsNullOrEmpty(format) Then Return Convert.ToString(value)
            Return String.Format(format, value)
        End Function
    End Class

    Public Class XRLabel
        Inherits XRControl

        Public Property Summary As XRSummary
    End Class

    ''' <summary>Page number text: Format with {0} the page number and {1} the page count.</summary>
    Public Class XRPageInfo
        Inherits XRControl

        Public Property Format As String

        Friend Overrides Function CreateBrick(report As XtraReportBase) As TextBrick
            Dim brick As TextBrick = MyBase.CreateBrick(report)
            If brick IsNot Nothing Then brick.PageInfoFormat = If(String.IsNullOrEmpty(Format), "{0}", Format)
            Return brick
        End Function
    End Class

    ''' <summary>Prints another report (its headers, groups, details and footer) in its place; the band grows.</summary>
    Public Class XRSubreport
        Inherits XRControl

        Public Property ReportSource As XtraReport
    End Class

    Public Class XRControlCollection
        Inherits DevExpress.Utils.RangeCollection(Of XRControl)
        Private ReadOnly m_owner As Band

        Friend Sub New(owner As Band)
            m_owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As XRControl)
            item.Band = m_owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    ' ---------------------------------------------------------------- bands

    Public Class Band
        Inherits Component

        Public Property Name As String
        Public Property HeightF As Single = 100
        Public Property Padding As PaddingInfo
        Public Property TextAlignment As TextAlignment
        Public Property KeepTogether As Boolean
        Public Property Visible As Boolean = True
        Public Property Borders As BorderSide
        Public Property Font As Font
        Public ReadOnly Property StylePriority As New StylePriority
        Public ReadOnly Property Controls As XRControlCollection
        Friend Parent As XtraReportBase

        Public Sub New()
            Controls = New XRControlCollection(Me)
        End Sub

        Friend Function EffectiveFont() As Font
            If Font IsNot Nothing Then Return Font
            Return If(Parent Is Nothing, PageLayout.DefaultFont, Parent.EffectiveFont())
        End Function
    End Class

    Public Class DetailBand
        Inherits Band
        Public ReadOnly Property SortFields As New GroupFieldCollection
    End Class

    Public Class GroupHeaderBand
        Inherits Band
        Public ReadOnly Property GroupFields As New GroupFieldCollection
    End Class

    Public Class PageHeaderBand
        Inherits Band
    End Class

    Public Class PageFooterBand
        Inherits Band
    End Class

    Public Class ReportHeaderBand
        Inherits Band
    End Class

    Public Class ReportFooterBand
        Inherits Band
    End Class

    Public Class TopMarginBand
        Inherits Band
    End Class

    Public Class BottomMarginBand
        Inherits Band
    End Class

    Public Class BandCollection
        Inherits DevExpress.Utils.RangeCollection(Of Band)
        Private ReadOnly m_owner As XtraReportBase

        Friend Sub New(owner As XtraReportBase)
            m_owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Band)
            item.Parent = m_owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    ''' <summary>Bands printed over a data source: the body of a report or of a detail report band.</summary>
    Public MustInherit Class XtraReportBase
        Inherits Band

        Public Property DataSource As Object
        Public ReadOnly Property Bands As BandCollection
        Friend CurrentRow As Object

        Public Sub New()
            Bands = New BandCollection(Me)
        End Sub

        ''' <summary>The data row being printed, or Nothing outside printing.</summary>
        Public Function GetCurrentRow() As Object
            Return CurrentRow
        End Function

        ''' <summary>A member of row named case-insensitively (a property or field; a.b walks on), or a calculated field.</summary>
        Friend Function GetValue(row As Object, member As String) As Object
            Dim report As XtraReport = TryCast(Me, XtraReport)
            If report IsNot Nothing Then
                For Each f As CalculatedField In report.CalculatedFields
                    If String.Equals(f.Name, member, StringComparison.OrdinalIgnoreCase) Then Return f.Evaluate(Me, row)
                Next
            End If
            Dim value As Object = row
            For Each part As String In member.Split("."c)
                If value Is Nothing Then Return Nothing
                Dim p As PropertyDescriptor = TypeDescriptor.GetProperties(value).Find(part, True)
                If p IsNot Nothing Then
                    value = p.GetValue(value)
                Else
                    Dim f As FieldInfo = value.GetType().GetField(part, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    value = If(f Is Nothing, Nothing, f.GetValue(value))
                End If
            Next
            Return value
        End Function

        Private Shared Function GetRows(source As Object) As List(Of Object)
            Dim rows As New List(Of Object)
            If TypeOf source Is IListSource Then source = CType(source, IListSource).GetList()
            If source Is Nothing Then
                rows.Add(Nothing)
            ElseIf TypeOf source Is IEnumerable AndAlso Not TypeOf source Is String Then
                For Each o As Object In CType(source, IEnumerable)
                    rows.Add(o)
                Next
            Else
                rows.Add(source)
            End If
            Return rows
        End Function

        Private Function CompareRows(a As Object, b As Object, keys As List(Of GroupField)) As Integer
            For Each k As GroupField In keys
                Dim va As Object = GetValue(a, k.FieldName), vb As Object = GetValue(b, k.FieldName)
                Dim c As Integer
                If va Is Nothing OrElse vb Is Nothing Then
                    c = If(va Is Nothing, 0, 1) - If(vb Is Nothing, 0, 1)
                ElseIf va.GetType() Is vb.GetType() AndAlso TypeOf va Is IComparable AndAlso Not TypeOf va Is String Then
                    c = CType(va, IComparable).CompareTo(vb)
                Else
                    c = String.Compare(Convert.ToString(va), Convert.ToString(vb), StringComparison.CurrentCultureIgnoreCase)
                End If
                If k.SortOrder = XRColumnSortOrder.Descending Then c = -c
                If c <> 0 Then Return c
            Next
            Return 0
        End Function

        ''' <summary>Report header, then per row (sorted by group and sort fields) the group headers that
        ''' change, the detail band and the detail report bands, then the report footer.</summary>
        Friend Function BuildBody() As List(Of BrickBlock)
            Dim blocks As New List(Of BrickBlock)
            Dim rows As List(Of Object) = GetRows(DataSource)
            Dim groups As List(Of GroupHeaderBand) = Bands.OfType(Of GroupHeaderBand)().ToList()
            Dim detail As DetailBand = Bands.OfType(Of DetailBand)().FirstOrDefault()
            Dim keys As New List(Of GroupField)
            For Each g As GroupHeaderBand In groups
                keys.AddRange(g.GroupFields)
            Next
            If detail IsNot Nothing Then keys.AddRange(detail.SortFields)
            If keys.Count > 0 Then
                Dim order As New List(Of Integer)(Enumerable.Range(0, rows.Count))
                order.Sort(Function(x, y)
                               Dim c As Integer = CompareRows(rows(x), rows(y), keys)
                               Return If(c <> 0, c, x.CompareTo(y))
                           End Function)
                rows = order.Select(Function(i) rows(i)).ToList()
            End If

            CurrentRow = rows.FirstOrDefault()
            For Each b As ReportHeaderBand In Bands.OfType(Of ReportHeaderBand)()
                blocks.AddRange(RenderBand(b))
            Next
            Dim lastKeys(groups.Count - 1) As String
            For r As Integer = 0 To rows.Count - 1
                CurrentRow = rows(r)
                Dim changed As Boolean = (r = 0)
                For i As Integer = 0 To groups.Count - 1
                    Dim key As String = String.Join(vbTab, groups(i).GroupFields.Select(Function(f) XRControl.FormatValue(GetValue(CurrentRow, f.FieldName), Nothing)))
                    changed = changed OrElse key <> lastKeys(i)
                    lastKeys(i) = key
                    If changed Then blocks.AddRange(RenderBand(groups(i)))
                Next
                If detail IsNot Nothing Then blocks.AddRange(RenderBand(detail))
                For Each d As DetailReportBand In Bands.OfType(Of DetailReportBand)()
                    blocks.AddRange(d.BuildBody())
                Next
            Next
            For Each b As ReportFooterBand In Bands.OfType(Of ReportFooterBand)()
                blocks.AddRange(RenderBand(b))
            Next
            CurrentRow = Nothing
            Return blocks
        End Function

        ''' <summary>A band for the current row: its controls as bricks; a control that grows (longer
        ''' text, a subreport) pushes down the controls below it. Each subreport breaks the band into
        ''' blocks of its own, so a long subreport runs on over pages.</summary>
        Friend Function RenderBand(band As Band) As List(Of BrickBlock)
            Dim blocks As New List(Of BrickBlock)
            If Not band.Visible Then Return blocks
            Dim current As New BrickBlock()
            Dim blockTop As Single = 0
            Dim placed As New List(Of KeyValuePair(Of Single, Single)) ' original bottom, shift below it
            Dim maxShift As Single = 0
            For Each c As XRControl In band.Controls.OrderBy(Function(x) x.LocationFloat.Y).ToList()
                Dim shift As Single = 0
                For Each p As KeyValuePair(Of Single, Single) In placed
                    If p.Key <= c.LocationFloat.Y + 0.5F Then shift = Math.Max(shift, p.Value)
                Next
                Dim y As Single = c.LocationFloat.Y + shift
                Dim height As Single
                Dim subreport As XRSubreport = TryCast(c, XRSubreport)
                If subreport IsNot Nothing Then
                    If subreport.ReportSource Is Nothing Then Continue For
                    current.Height = Math.Max(0, y - blockTop)
                    blocks.Add(current)
                    height = 0
                    For Each b As BrickBlock In subreport.ReportSource.BuildBody()
                        For Each br As TextBrick In b.Bricks
                            br.Rect = New RectangleF(br.Rect.X + c.LocationFloat.X, br.Rect.Y, br.Rect.Width, br.Rect.Height)
                        Next
                        blocks.Add(b)
                        height += b.Height
                    Next
                    blockTop = y + height
                    current = New BrickBlock()
                Else
                    Dim brick As TextBrick = c.CreateBrick(Me)
                    If brick Is Nothing Then Continue For
                    height = brick.Rect.Height
                    brick.Rect = New RectangleF(brick.Rect.X, y - blockTop, brick.Rect.Width, height)
                    current.Bricks.Add(brick)
                End If
                Dim grownShift As Single = shift + height - c.SizeF.Height
                placed.Add(New KeyValuePair(Of Single, Single)(c.LocationFloat.Y + c.SizeF.Height, grownShift))
                maxShift = Math.Max(maxShift, grownShift)
            Next
            current.Height = Math.Max(0, band.HeightF + maxShift - blockTop)
            For Each br As TextBrick In current.Bricks
                current.Height = Math.Max(current.Height, br.Rect.Bottom)
            Next
            blocks.Add(current)
            Return blocks
        End Function
    End Class

    ''' <summary>A report inside the report: after each row of its parent, prints its own bands over its DataSource.</summary>
    Public Class DetailReportBand
        Inherits XtraReportBase
    End Class

    Public Class XtraReport
        Inherits XtraReportBase
        Implements ISupportInitialize

        Public ReadOnly Property CalculatedFields As New CalculatedFieldCollection
        Public Property Version As String
        Private m_ps As PrintingSystemBase

        Public ReadOnly Property PrintingSystem As PrintingSystemBase
            Get
                If m_ps Is Nothing Then m_ps = New DevExpress.XtraPrinting.PrintingSystem()
                Return m_ps
            End Get
        End Property

        Public ReadOnly Property Pages As PageList
            Get
                Return PrintingSystem.Pages
            End Get
        End Property

        ''' <summary>Lays the report out into pages: the body between page header and footer on each page.</summary>
        Public Sub CreateDocument()
            Dim body As List(Of BrickBlock) = BuildBody()
            Dim header As BrickBlock = Flatten(Bands.OfType(Of PageHeaderBand)())
            Dim footer As BrickBlock = Flatten(Bands.OfType(Of PageFooterBand)())
            Dim top As Single = PageLayout.Margin + header.Height
            Dim bottom As Single = PageLayout.PageHeight - PageLayout.Margin - footer.Height
            Dim laidOut As List(Of Page) = New PageLayout(top, bottom).Layout(body)
            PageLayout.AddToEachPage(laidOut, Flatten(Bands.OfType(Of TopMarginBand)()), 0)
            PageLayout.AddToEachPage(laidOut, header, PageLayout.Margin)
            PageLayout.AddToEachPage(laidOut, footer, bottom)
            PageLayout.AddToEachPage(laidOut, Flatten(Bands.OfType(Of BottomMarginBand)()), PageLayout.PageHeight - PageLayout.Margin)
            PageLayout.Number(laidOut)
            Pages.Clear()
            Pages.AddRange(laidOut)
        End Sub

        ''' <summary>Page and margin bands as one block (printed with no current row).</summary>
        Private Function Flatten(bands As IEnumerable(Of Band)) As BrickBlock
            Dim all As New BrickBlock()
            For Each band As Band In bands
                For Each b As BrickBlock In RenderBand(band)
                    For Each br As TextBrick In b.Bricks
                        br.Rect = New RectangleF(br.Rect.X, br.Rect.Y + all.Height, br.Rect.Width, br.Rect.Height)
                        all.Bricks.Add(br)
                    Next
                    all.Height += b.Height
                Next
            Next
            Return all
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ReportPrintTool
        Implements IDisposable
        Private ReadOnly m_report As XtraReport

        Public Sub New(report As XtraReport)
            m_report = report
        End Sub

        ''' <summary>Shows the print dialog and prints the report's pages.</summary>
        Public Sub PrintDialog()
            If m_report.Pages.Count = 0 Then m_report.CreateDocument()
            m_report.PrintingSystem.PrintDlg()
        End Sub

        ''' <summary>The tool holds nothing of its own; the report stays its caller's.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
