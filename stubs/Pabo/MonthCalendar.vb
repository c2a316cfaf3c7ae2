' Stand-in for the Pabo.Calendar month calendar control (MonthCalendar, DateItem), which no package registry serves.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Globalization

Namespace Pabo.Calendar

    Public Enum mcTextAlign
        Left
        Center
        Right
    End Enum

    Public Enum mcGradientMode
        None
        Horizontal
        Vertical
    End Enum

    ''' <summary>
    ''' Only None and One exist in this stub, so a date range cannot be selected here; Pabo's own
    ''' mcSelectionMode also offers modes that select several dates.
    ''' </summary>
    Public Enum mcSelectionMode
        None
        One
    End Enum

    Public Class MonthChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class DateItem
        Public Property [Date] As Date
        Public Property Text As String = String.Empty
        Public Property BoldedDate As Boolean
        Public Property BackColor1 As Color = Color.Empty
    End Class

    ' Header, weekday row, week number column and footer: font, colours and fill.
    Public Class mcBand
        Public Property Font As Font = Control.DefaultFont
        Public Property TextColor As Color
        Public Property BackColor1 As Color
        Public Property BackColor2 As Color
        Public Property GradientMode As mcGradientMode

        Friend Sub New(ByVal back1 As Color, ByVal back2 As Color, ByVal text As Color)
            BackColor1 = back1
            BackColor2 = back2
            TextColor = text
        End Sub

        Friend Sub Fill(ByVal g As Graphics, ByVal r As RectangleF)
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            Using b As Brush = If(GradientMode = mcGradientMode.None, New SolidBrush(BackColor1), CType(New LinearGradientBrush(r, BackColor1, BackColor2, If(GradientMode = mcGradientMode.Horizontal, LinearGradientMode.Horizontal, LinearGradientMode.Vertical)), Brush))
                g.FillRectangle(b, r)
            End Using
        End Sub
    End Class

    Public Class mcFooter
        Inherits mcBand
        Public Property Align As mcTextAlign = mcTextAlign.Left
        Public Property Text As String = String.Empty
        Public Property ShowToday As Boolean = True

        Friend Sub New()
            MyBase.New(Color.White, Color.White, Color.Black)
        End Sub
    End Class

    Public Class mcDayColors
        Public Property [Date] As Color = Color.Black
    End Class

    Public Class mcMonthColors
        Public ReadOnly Property Days As New mcDayColors
        Public ReadOnly Property Weekend As New mcDayColors
    End Class

    Public Class mcMonth
        Public Property BackgroundImage As Image
        Public Property DateFont As Font = Control.DefaultFont
        Public Property TextFont As Font = Control.DefaultFont
        Public ReadOnly Property Colors As New mcMonthColors
    End Class

    Public Class mcActiveMonth
        Private ReadOnly _owner As MonthCalendar

        Friend Sub New(ByVal owner As MonthCalendar)
            _owner = owner
        End Sub

        Public Property Month As Integer
            Get
                Return _owner.Shown.Month
            End Get
            Set(ByVal value As Integer)
                _owner.ShowMonth(New Date(_owner.Shown.Year, value, 1))
            End Set
        End Property

        Public Property Year As Integer
            Get
                Return _owner.Shown.Year
            End Get
            Set(ByVal value As Integer)
                _owner.ShowMonth(New Date(value, _owner.Shown.Month, 1))
            End Set
        End Property
    End Class

    Public Class MonthCalendar
        Inherits Control

        Private _shown As Date = New Date(Today.Year, Today.Month, 1)
        Private _selected As Date
        Private _arrowWidth As Integer
        Private ReadOnly _items As New Dictionary(Of Date, DateItem)
        Private ReadOnly _cells As New Dictionary(Of Date, RectangleF)

        Public Event MonthChanged(ByVal sender As Object, ByVal e As MonthChangedEventArgs)

        Public ReadOnly Property ActiveMonth As mcActiveMonth
        Public ReadOnly Property Header As New mcBand(Color.SteelBlue, Color.LightSteelBlue, Color.White)
        Public ReadOnly Property Weekdays As New mcBand(Color.White, Color.White, Color.Black)
        Public ReadOnly Property Weeknumbers As New mcBand(Color.WhiteSmoke, Color.Gainsboro, Color.Gray)
        Public ReadOnly Property Footer As New mcFooter
        Public ReadOnly Property Month As New mcMonth
        Public Property BorderColor As Color = Color.Black
        Public Property Culture As CultureInfo = CultureInfo.CurrentCulture
        ''' <summary>
        ''' The ImageList is stored but Draw never reads it, so no images appear in this stub,
        ''' whereas Pabo's control can draw images from it in date cells.
        ''' </summary>
        Public Property ImageList As ImageList
        Public Property MaxDate As Date = Date.MaxValue
        Public Property MinDate As Date = Date.MinValue
        Public Property SelectionMode As mcSelectionMode = mcSelectionMode.One
        ''' <summary>
        ''' SelectTrailingDates is stored but never read: Draw lays out only the shown month's own
        ''' days and leaves the cells before day 1 and after the last day empty, whereas Pabo's
        ''' control fills them with trailing dates of the months before and after.
        ''' </summary>
        Public Property SelectTrailingDates As Boolean = True
        Public Property TodayColor As Color = Color.Red

        Public Sub New()
            ActiveMonth = New mcActiveMonth(Me)
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Friend ReadOnly Property Shown As Date
            Get
                Return _shown
            End Get
        End Property

        Friend Sub ShowMonth(ByVal d As Date)
            If d = _shown OrElse d > MaxDate OrElse d < New Date(MinDate.Year, MinDate.Month, 1) Then Return
            _shown = d
            Invalidate()
            RaiseEvent MonthChanged(Me, New MonthChangedEventArgs)
        End Sub

        Public Sub AddDateInfo(ByVal items() As DateItem)
            For Each item As DateItem In items
                If item IsNot Nothing Then _items(item.Date.Date) = item
            Next
            Invalidate()
        End Sub

        Public Sub RemoveDateInfo(ByVal day As Date)
            _items.Remove(day.Date)
            Invalidate()
        End Sub

        Public Sub Print()
            Using doc As New PrintDocument
                ' Drawn through a bitmap: Mono's printer output places text apart from lines otherwise.
                AddHandler doc.PrintPage, Sub(s As Object, e As PrintPageEventArgs)
                                              Using bmp As New Bitmap(Width, Height)
                                                  Using g As Graphics = Graphics.FromImage(bmp)
                                                      Draw(g, New Rectangle(Point.Empty, Size))
                                                  End Using
                                                  Dim m As Rectangle = e.MarginBounds
                                                  Dim scale As Single = Math.Min(1.0F, Math.Min(m.Width / CSng(Width), m.Height / CSng(Height)))
                                                  e.Graphics.DrawImage(bmp, m.X, m.Y, Width * scale, Height * scale)
                                              End Using
                                          End Sub
                doc.Print()
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Draw(e.Graphics, ClientRectangle)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.X < _arrowWidth AndAlso e.Y < _arrowWidth Then
                ShowMonth(_shown.AddMonths(-1))
            ElseIf e.X > Width - _arrowWidth AndAlso e.Y < _arrowWidth Then
                ShowMonth(_shown.AddMonths(1))
            ElseIf SelectionMode <> mcSelectionMode.None Then
                For Each cell As KeyValuePair(Of Date, RectangleF) In _cells
                    If cell.Value.Contains(e.Location) Then _selected = cell.Key : Invalidate()
                Next
            End If
        End Sub

        Private Sub Draw(ByVal g As Graphics, ByVal r As Rectangle)
            Dim dtf As DateTimeFormatInfo = Culture.DateTimeFormat
            Dim first As Integer = dtf.FirstDayOfWeek
            Dim lead As Integer = (_shown.DayOfWeek - first + 7) Mod 7
            Dim days As Integer = Date.DaysInMonth(_shown.Year, _shown.Month)
            Dim rows As Integer = (lead + days + 6) \ 7
            Dim footerText As String = Footer.Text & If(Footer.ShowToday, " " & Today.ToString(dtf.ShortDatePattern, Culture), "")
            Dim hh As Integer = Header.Font.Height + 8
            Dim wh As Integer = Weekdays.Font.Height + 4
            Dim fh As Integer = CInt(g.MeasureString(footerText, Footer.Font, r.Width).Height) + 4
            Dim nw As Integer = CInt(g.MeasureString("53", Weeknumbers.Font).Width) + 6
            Dim cw As Single = (r.Width - nw) / 7.0F
            Dim ch As Single = (r.Height - hh - wh - fh) / CSng(rows)
            Dim top As Single = r.Y + hh + wh
            Dim center As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            Dim grid As New Pen(BorderColor)
            _arrowWidth = hh
            _cells.Clear()
            g.FillRectangle(Brushes.White, r)
            If Month.BackgroundImage IsNot Nothing Then g.DrawImage(Month.BackgroundImage, r.X + nw, top, r.Width - nw, ch * rows)

            Header.Fill(g, New RectangleF(r.X, r.Y, r.Width, hh))
            Using b As New SolidBrush(Header.TextColor)
                g.DrawString(dtf.GetMonthName(_shown.Month) & " " & _shown.Year, Header.Font, b, New RectangleF(r.X, r.Y, r.Width, hh), center)
                Dim a As Integer = hh \ 4
                g.FillPolygon(b, {New Point(r.X + 3 * a, r.Y + a), New Point(r.X + a, r.Y + 2 * a), New Point(r.X + 3 * a, r.Y + 3 * a)})
                g.FillPolygon(b, {New Point(r.Right - 3 * a, r.Y + a), New Point(r.Right - a, r.Y + 2 * a), New Point(r.Right - 3 * a, r.Y + 3 * a)})
            End Using

            Weekdays.Fill(g, New RectangleF(r.X, r.Y + hh, r.Width, wh))
            Using b As New SolidBrush(Weekdays.TextColor)
                For c As Integer = 0 To 6
                    g.DrawString(dtf.AbbreviatedDayNames((first + c) Mod 7), Weekdays.Font, b, New RectangleF(r.X + nw + c * cw, r.Y + hh, cw, wh), center)
                Next
            End Using

            Weeknumbers.Fill(g, New RectangleF(r.X, top, nw, ch * rows))
            Using nb As New SolidBrush(Weeknumbers.TextColor), tb As New SolidBrush(Color.Black)
                For i As Integer = 1 To days
                    Dim d As New Date(_shown.Year, _shown.Month, i)
                    Dim cell As New RectangleF(r.X + nw + ((lead + i - 1) Mod 7) * cw, top + ((lead + i - 1) \ 7) * ch, cw, ch)
                    Dim item As DateItem = Nothing
                    _items.TryGetValue(d, item)
                    _cells(d) = cell
                    If i = 1 OrElse d.DayOfWeek = first Then
                        g.DrawString(Culture.Calendar.GetWeekOfYear(d, dtf.CalendarWeekRule, dtf.FirstDayOfWeek).ToString, Weeknumbers.Font, nb, New RectangleF(r.X, cell.Y, nw, ch), center)
                    End If
                    If item IsNot Nothing AndAlso Not item.BackColor1.IsEmpty Then
                        Using bb As New SolidBrush(item.BackColor1)
                            g.FillRectangle(bb, cell)
                        End Using
                    End If
                    If d = _selected AndAlso SelectionMode <> mcSelectionMode.None Then g.FillRectangle(SystemBrushes.Highlight, cell)
                    g.DrawRectangle(grid, cell.X, cell.Y, cell.Width, cell.Height)
                    If d = Today AndAlso TodayColor.A > 0 Then
                        Using tp As New Pen(TodayColor, 2)
                            g.DrawRectangle(tp, cell.X + 1, cell.Y + 1, cell.Width - 2, cell.Height - 2)
                        End Using
                    End If
                    Dim weekend As Boolean = d.DayOfWeek = DayOfWeek.Saturday OrElse d.DayOfWeek = DayOfWeek.Sunday
                    Using df As New Font(Month.DateFont, If(item IsNot Nothing AndAlso item.BoldedDate, Month.DateFont.Style Or FontStyle.Bold, Month.DateFont.Style)), db As New SolidBrush(If(weekend, Month.Colors.Weekend.Date, Month.Colors.Days.Date))
                        g.DrawString(i.ToString, df, db, cell.X + 2, cell.Y + 1)
                        If item IsNot Nothing Then g.DrawString(item.Text, Month.TextFont, tb, New RectangleF(cell.X + 2, cell.Y + df.Height, cell.Width - 4, cell.Height - df.Height))
                    End Using
                Next
            End Using

            Dim fr As New RectangleF(r.X, r.Bottom - fh, r.Width, fh)
            Footer.Fill(g, fr)
            Using b As New SolidBrush(Footer.TextColor), f As New StringFormat With {.Alignment = {StringAlignment.Near, StringAlignment.Center, StringAlignment.Far}(Footer.Align), .LineAlignment = StringAlignment.Center}
                g.DrawString(footerText, Footer.Font, b, fr, f)
            End Using
            g.DrawRectangle(grid, r.X, r.Y, r.Width - 1, r.Height - 1)
            grid.Dispose()
            center.Dispose()
        End Sub
    End Class

End Namespace
