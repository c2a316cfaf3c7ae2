Public NotInheritable Class TabRenderer

  Public Structure TabStyle
    '----------------------------------------------------------------------------------
    Public BaseColor As Color
    Public ActiveColor As Color
    Public BorderColor As Color
    Public TextColor As Color
    Public OutlineColor As Color
    Public TextFont As Font
    Public Text As String
    Public Width As Integer
    Public Height As Integer
    Public IsHovered As Boolean
    Public IsActive As Boolean
    Public ShowOutline As Boolean
    '----------------------------------------------------------------------------------
  End Structure

  Public Shared Function CreateTabPath(ByVal Style As TabStyle) As System.Drawing.Drawing2D.GraphicsPath
    Dim bmp As Bitmap
    Dim ButtonRectSize As Size
    Dim FillBrush As SolidBrush
    Dim FillColor As Color
    Dim h, w As Integer
    Dim iRad As Single
    Dim p() As Point
    Dim Node As New System.Drawing.Drawing2D.GraphicsPath

    'Create a rect for the button to occupy within
    'the bounding rect below (based on the max size)
    ButtonRectSize = New Size(10, 10)

    'Setup the bounding rect which is the allowable drawing 
    'area for each button, include a width and height extra
    'so that the edges last longer before being cut off by
    'the bounding rect
    Dim BorderRectLeft As Integer = 5       'Always 5 for now
    Dim BorderRectTop As Integer = 5        'Always 5 for now
    Dim BorderRectRight As Integer          'Calculate below
    Dim BorderRectBottom As Integer         'Calculate below

    'Work out the bounding rect here based on the button rect
    w = Style.Width
    h = Style.Height
    BorderRectRight = Convert.ToInt32(w - (BorderRectLeft + ButtonRectSize.Width))
    BorderRectBottom = Convert.ToInt32(h - (BorderRectTop + ButtonRectSize.Height))

    iRad = 90

    Try
      'Create bitmap to draw menu on
      bmp = New Bitmap(w, h, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
      Dim g As Graphics = Graphics.FromImage(bmp)
      g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
      Dim r As Rectangle = New Rectangle(0, 0, w, h)
      Dim backBrush As SolidBrush = New SolidBrush(Style.BaseColor)
      g.FillRectangle(backBrush, r)
      backBrush.Dispose()

      Dim rect1 As New Rectangle(BorderRectLeft, BorderRectTop, ButtonRectSize.Width, ButtonRectSize.Height)
      Dim rect1s As New Rectangle(BorderRectRight, BorderRectTop, ButtonRectSize.Width, ButtonRectSize.Height)
      Dim rect2 As New Rectangle(BorderRectLeft, BorderRectBottom, ButtonRectSize.Width, ButtonRectSize.Height)
      Dim rect2s As New Rectangle(BorderRectRight, BorderRectBottom, ButtonRectSize.Width, ButtonRectSize.Height)

      Dim rectInvis As New Rectangle(BorderRectLeft, ButtonRectSize.Width, (BorderRectLeft + BorderRectRight), (BorderRectBottom - BorderRectTop))

      'Rounding drawings
      Node.AddArc(rect1, 180, iRad)
      Node.AddArc(rect1s, 270, iRad)

      Node.AddRectangle(rectInvis)

      Node.AddArc(rect2, 90, iRad)
      Node.AddArc(rect2s, 360, iRad)

      'Set colour of liner round area
      If Style.IsActive Then
        FillColor = Style.ActiveColor
      Else
        FillColor = Style.BaseColor
      End If

      'Set the fill colour
      FillBrush = New SolidBrush(FillColor)

      'Close all figures
      Node.CloseAllFigures()

      'Fill the tab area
      g.FillPath(FillBrush, Node)

      'Dispose of the fill brush
      FillBrush.Dispose()
      'Draw Border
      If Style.ShowOutline Then
        Dim pen As Pen = New Pen(Style.OutlineColor, 1)
        Dim pen1 As Pen = New Pen(FillColor, 1)
        g.DrawPath(pen, Node)

        g.DrawLine(pen1, rectInvis.Left + 1, rectInvis.Top, rectInvis.Width + (BorderRectLeft - 1), rectInvis.Top)
        g.DrawLine(pen1, rectInvis.Left + 1, rectInvis.Bottom, rectInvis.Width + (BorderRectLeft - 1), rectInvis.Bottom)
        pen1.Dispose()
        pen.Dispose()
      End If

      If Style.Text.Length > 0 Then
        Dim brush As SolidBrush = New SolidBrush(Style.TextColor)
        Dim sf As StringFormat = New StringFormat

        sf.Alignment = StringAlignment.Center
        sf.Trimming = StringTrimming.EllipsisCharacter
        sf.LineAlignment = StringAlignment.Center

        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
        g.DrawString(Style.Text, Style.TextFont, brush, rectInvis, sf)

        brush.Dispose()
        sf.Dispose()
      End If

      g.Dispose()
      bmp.Dispose()
    Catch ex As Exception
      Throw ex
    End Try

    ReDim p(2)

    p(0) = New Point(20, h - BorderRectTop)
    p(1) = New Point(10, h + 40)
    p(2) = New Point(35, h - BorderRectTop)

    Node.AddPolygon(p)

    Return Node
  End Function

End Class
