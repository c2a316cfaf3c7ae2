' Stand-in for the SharpReportCore report engine (SharpReportEngine and its report items), which no package registry serves.
' Report file: one item a line, "Section;Name;Data|Text;X;Y;Text" (Section as in GlobalEnums.enmSection; X, Y in 1/100 inch within the section; a Data item's Text names the table column it shows in ReportDetail).
Imports System.Drawing.Printing
Imports System.IO

Namespace SharpReportCore

    Public Class GlobalEnums
        Public Enum enmSection
            ReportHeader
            ReportPageHeader
            ReportDetail
            ReportPageFooter
            ReportFooter
        End Enum
    End Class

    Public Class ConnectionObject
        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub
        Public ReadOnly Property ConnectionString As String
    End Class

    Public Class ReportParameters
        Public Property ConnectionObject As ConnectionObject
    End Class

    Public Class BaseTextItem
        Public Property Name As String
        Public Property Text As String = String.Empty
        Public Property Location As Point
        Public Property DrawBorder As Boolean

        Friend Overridable ReadOnly Property Shown As String
            Get
                Return Text
            End Get
        End Property
    End Class

    Public Class BaseDataItem
        Inherits BaseTextItem
        Public Property DbValue As String = String.Empty

        Friend Overrides ReadOnly Property Shown As String
            Get
                Return DbValue
            End Get
        End Property
    End Class

    Public Class ReportItemCollection
        Inherits List(Of BaseTextItem)
        Public Overloads Function Find(ByVal name As String) As BaseTextItem
            Return Find(Function(item) item.Name = name)
        End Function
    End Class

    Public Class BaseSection
        Public ReadOnly Property Items As New ReportItemCollection
    End Class

    Public Class SectionEventArgs
        Inherits EventArgs
        Public Sub New(ByVal section As BaseSection)
            Me.Section = section
        End Sub
        Public ReadOnly Property Section As BaseSection
    End Class

    Public Class SectionRenderEventArgs
        Inherits SectionEventArgs
        Public Sub New(ByVal section As BaseSection, ByVal currentSection As GlobalEnums.enmSection)
            MyBase.New(section)
            Me.CurrentSection = currentSection
        End Sub
        Public ReadOnly Property CurrentSection As GlobalEnums.enmSection
    End Class

    Public Class SharpReportEngine
        Private ReadOnly _sections(4) As BaseSection
        ''' <summary>
        ''' Every item is drawn in this one font, in black. SharpReportCore's report items carry
        ''' their own font and size.
        ''' </summary>
        Private ReadOnly _font As New Font("Arial", 9)
        Private _table As DataTable
        Private _row As Integer
        Private _page As Integer

        Public Event SectionRendering(ByVal sender As Object, ByVal e As SectionRenderEventArgs)

        Public Sub PreviewPushDataReport(ByVal fileName As String, ByVal table As DataTable)
            Preview(fileName, table)
        End Sub

        ' The connection is not read: the report file names no query, so only sections and items are shown.
        Public Sub PreviewStandartReport(ByVal fileName As String, ByVal parameters As ReportParameters)
            Preview(fileName, Nothing)
        End Sub

        Private Sub Preview(ByVal fileName As String, ByVal table As DataTable)
            If Not File.Exists(fileName) Then Throw New FileNotFoundException("Report file not found: " & fileName, fileName)
            For s As Integer = 0 To 4
                _sections(s) = New BaseSection
            Next
            ' The definition is read as plain lines of semicolon fields, each split into at most
            ' six so that an item's text may itself hold semicolons, and lines with fewer fields
            ' are skipped. SharpReportCore reads its report files as XML instead.
            For Each line As String In File.ReadAllLines(fileName)
                Dim f() As String = line.Split(New Char() {";"c}, 6)
                If f.Length < 6 Then Continue For
                Dim item As BaseTextItem = If(f(2) = "Data", New BaseDataItem, New BaseTextItem)
                item.Name = f(1)
                item.Location = New Point(CInt(f(3)), CInt(f(4)))
                item.Text = f(5)
                _sections(CInt([Enum].Parse(GetType(GlobalEnums.enmSection), f(0)))).Items.Add(item)
            Next
            _table = table
            Using doc As New PrintDocument, dlg As New PrintPreviewDialog
                AddHandler doc.BeginPrint, Sub()
                                               _row = 0
                                               _page = 0
                                           End Sub
                AddHandler doc.PrintPage, AddressOf PrintPage
                dlg.Document = doc
                dlg.ShowDialog()
            End Using
        End Sub

        ' Drawn through a 100 dpi bitmap (a pixel is the print unit): Mono's printer output places text apart from lines otherwise.
        Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Using bmp As New Bitmap(e.PageBounds.Width, e.PageBounds.Height)
                bmp.SetResolution(100, 100)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    e.HasMorePages = Not RenderPage(g, e.MarginBounds)
                End Using
                e.Graphics.DrawImage(bmp, e.PageBounds)
            End Using
        End Sub

        ' Draws the next page; True once the report footer is drawn.
        Private Function RenderPage(ByVal g As Graphics, ByVal m As Rectangle) As Boolean
            Dim rows As Integer = If(_table Is Nothing, 1, _table.Rows.Count)
            Dim bottom As Integer = m.Bottom - SectionHeight(GlobalEnums.enmSection.ReportPageFooter)
            Dim y As Integer = m.Top
            If _page = 0 Then y = Render(g, GlobalEnums.enmSection.ReportHeader, m.Left, y)
            _page += 1
            y = Render(g, GlobalEnums.enmSection.ReportPageHeader, m.Left, y)
            Do While _row < rows AndAlso y + SectionHeight(GlobalEnums.enmSection.ReportDetail) <= bottom
                If _table IsNot Nothing Then
                    For Each item As BaseDataItem In _sections(GlobalEnums.enmSection.ReportDetail).Items.OfType(Of BaseDataItem)()
                        If _table.Columns.Contains(item.Text) Then item.DbValue = Convert.ToString(_table.Rows(_row)(item.Text))
                    Next
                End If
                y = Render(g, GlobalEnums.enmSection.ReportDetail, m.Left, y)
                _row += 1
            Loop
            Dim done As Boolean = _row >= rows AndAlso y + SectionHeight(GlobalEnums.enmSection.ReportFooter) <= bottom
            If done Then Render(g, GlobalEnums.enmSection.ReportFooter, m.Left, y)
            Render(g, GlobalEnums.enmSection.ReportPageFooter, m.Left, bottom)
            Return done
        End Function

        Private Function SectionHeight(ByVal section As GlobalEnums.enmSection) As Integer
            Dim items As ReportItemCollection = _sections(section).Items
            If items.Count = 0 Then Return 0
            ' A section is as tall as its lowest item's top, plus one line of the font at 100
            ' units an inch, plus 4. For example, items at Y 0 and 20 with a line height of 14
            ' give 38. SharpReportCore sections carry a height of their own instead.
            Return items.Max(Function(item) item.Location.Y) + CInt(_font.GetHeight(100)) + 4
        End Function

        Private Function Render(ByVal g As Graphics, ByVal section As GlobalEnums.enmSection, ByVal x As Integer, ByVal y As Integer) As Integer
            RaiseEvent SectionRendering(Me, New SectionRenderEventArgs(_sections(section), section))
            For Each item As BaseTextItem In _sections(section).Items
                Dim p As New PointF(x + item.Location.X, y + item.Location.Y)
                g.DrawString(item.Shown, _font, Brushes.Black, p)
                If item.DrawBorder Then g.DrawRectangle(Pens.Black, p.X - 1, p.Y - 1, g.MeasureString(item.Shown, _font).Width + 2, _font.GetHeight(g) + 2)
            Next
            Return y + SectionHeight(section)
        End Function
    End Class

End Namespace
