' STAND-IN for the commercial dotnetCHARTING.WinForms chart library, which no package registry
' serves. It holds only the types and members that the program uses. Chart is a Control that keeps
' the series it is given and draws them with System.Drawing: axes, axis labels, title, markers,
' error bars, lines and shaded axis markers. Every other setting is a plain property that holds
' its value and changes nothing.

Public Enum ChartType
    Combo
End Enum

Public Enum SeriesType
    Line
    Scatter
End Enum

Public Enum ImageFormat
    Png
    Jpg
    Pdf
    Wmf
End Enum

Public Enum ElementMarkerType
    None
    BoxCross
    Circle
    UpTriangle
    Diamond
End Enum

Public Enum TitleBoxPosition
    Bottom
    FullBottom
End Enum

Public Enum ShadingEffectMode
    None
    EffectHorizontalCenter
End Enum

Public Enum Orientation
    CenterCenter
End Enum

Public Enum BoxCorner
    Square
    Cut
End Enum

Public Enum LegendBoxPosition
    BottomRight
End Enum

Public Enum TimeInterval
    Undefined
    Years
End Enum

Public Class View3D
End Class

Public Class Background
    Public Property Color As Color
    Public Property ShadingEffectMode As ShadingEffectMode

    Public Sub New()
    End Sub

    Public Sub New(ByVal color As Color)
        Me.Color = color
    End Sub
End Class

Public Class Line
    Public Property Color As Color = Color.Black
    Public Property Width As Integer = 1
    Public Property Visible As Boolean = True
    Public Property Length As Integer
End Class

Public Class Shadow
    Public Property Color As Color
    Public Property Depth As Integer
    Public Property ExpandBy As Single
    Public Property Visible As Boolean
End Class

Public Class Label
    Public Property Text As String = ""
    Public Property Font As Font
    Public Property Color As Color
    Public Property Alignment As StringAlignment
End Class

Public Class BoxHeaderOptions
    Public Property Background As New Background
    Public Property Label As New Label
    Public Property Line As New Line
    Public Property Shadow As New Shadow
End Class

Public Class Annotation
    Inherits BoxHeaderOptions
    Public Property DynamicSize As Boolean
    Public Property Header As BoxHeaderOptions
    Public Property InteriorLine As New Line
    Public Property Orientation As Orientation
    Public Property Padding As Integer
    Public Property Size As Size
    Public Property Visible As Boolean = True
End Class

Public Class TitleBox
    Inherits Annotation
    Public Property Position As TitleBoxPosition
End Class

Public Class LegendEntry
    Public Property DividerLine As New Line
    Public Property Name As String
    Public Property SortOrder As Integer
    Public Property Value As String
    Public Property Visible As Boolean = True
End Class

Public Class LegendBox
    Inherits Annotation
    Public Property CornerBottomRight As BoxCorner
    Public Property DefaultEntry As New LegendEntry
    Public Property HeaderEntry As New LegendEntry
    Public Property LabelStyle As New Label
    Public Property Position As LegendBoxPosition
End Class

Public Class SubValue
    Public Property Offset As Double
    Public Property Line As New Line
    Public Property Visible As Boolean = True

    Public Shared Function FromOffset(ByVal offset As Double) As SubValue
        Return New SubValue With {.Offset = offset}
    End Function
End Class

Public Class ElementMarker
    Public Property Size As Integer = 6
    Public Property Type As ElementMarkerType = ElementMarkerType.BoxCross
End Class

Public Class Element
    Public Property XValue As Double
    Public Property YValue As Double
    Public Property SubValues As New List(Of SubValue)
    Public Property Color As Color
    Public Property Marker As New ElementMarker
    Public Property DefaultSubValue As New SubValue
    Public Property LegendEntry As New LegendEntry
End Class

Public Class Series
    Public Property Name As String
    Public Property Type As SeriesType
    Public Property Elements As New List(Of Element)
    Public Property DefaultElement As New Element
    Public Property Line As New Line
End Class

Public Class SeriesCollection
    Inherits List(Of Series)

    Public Overloads Sub Add(ByVal collection As SeriesCollection)
        AddRange(collection)
    End Sub
End Class

Public Class AxisMarker
    Public Property Label As New Label
    Public Property Background As Background
    Public Property Value As Double
    Public Property ValueHigh As Double

    Public Sub New(ByVal text As String, ByVal background As Background, ByVal value As Double, ByVal valueHigh As Double)
        Label.Text = text
        Me.Background = background
        Me.Value = value
        Me.ValueHigh = valueHigh
    End Sub
End Class

Public Class TimeIntervalAdvanced
    Public Property Start As Date
    Public Property Unit As TimeInterval
    Public Property TimeSpan As TimeSpan
End Class

Public Class Tick
    Public Property GridLine As New Line
    Public Property Line As New Line
End Class

Public Class Axis
    Public Property Label As New Label
    ''' <summary>NaN until set: the axis then spans the data.</summary>
    Public Property Minimum As Double = Double.NaN
    Public Property Maximum As Double = Double.NaN
    Public Property Markers As New List(Of AxisMarker)
    Public Property DefaultTick As New Tick
    Public Property ZeroTick As New Tick
    Public Property TimeInterval As TimeInterval
    Public Property TimeIntervalAdvanced As New TimeIntervalAdvanced
    Public Property MinorTimeIntervalAdvanced As New TimeIntervalAdvanced
End Class

Public Class ChartArea
    Inherits Annotation
    Public Property CornerTopLeft As BoxCorner
    Public Property DefaultElement As New Element
    Public Property LegendBox As New LegendBox
    Public Property TitleBox As New TitleBox
    Public Property StartDateOfYear As Date
    Public Property XAxis As New Axis
    Public Property YAxis As New Axis
End Class

Public Class Chart
    Inherits Control
    Implements System.ComponentModel.ISupportInitialize

    Public Event Load As EventHandler

    Public Property Application As String
    Public Property Title As String
    Public Property Type As ChartType
    Public Property ImageFormat As ImageFormat
    Public Property Debug As Boolean
    Public Property LegacyMode As Boolean
    Public Property TempDirectory As String
    Public Property StartDateOfYear As Date
    Public Property DataGrid As Object
    Public Property View3D As View3D
    Public Property Box As Annotation
    Public Property BorderStyle As BorderStyle
    Public Property Background As New Background(Color.White)
    Public Property ChartArea As New ChartArea
    Public Property DefaultSeries As New Series
    Public Property DefaultElement As New Element
    Public Property DefaultShadow As New Shadow
    Public Property NoDataLabel As New Label
    Public Property SeriesCollection As New SeriesCollection

    Public ReadOnly Property XAxis As Axis
        Get
            Return ChartArea.XAxis
        End Get
    End Property

    Public ReadOnly Property YAxis As Axis
        Get
            Return ChartArea.YAxis
        End Get
    End Property

    Public ReadOnly Property TitleBox As TitleBox
        Get
            Return ChartArea.TitleBox
        End Get
    End Property

    Public ReadOnly Property LegendBox As LegendBox
        Get
            Return ChartArea.LegendBox
        End Get
    End Property

    Public Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
    End Sub

    Public Sub RefreshChart()
        Invalidate()
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub

    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        RaiseEvent Load(Me, EventArgs.Empty)
    End Sub

    ' The axis span: the set Minimum/Maximum, else the data (with 0 for a positive Y range).
    Private Shared Sub Span(ByVal axis As Axis, ByVal values As List(Of Double), ByVal fromZero As Boolean, ByRef low As Double, ByRef high As Double)
        low = 0 : high = 1
        If values.Count > 0 Then
            low = values.Min() : high = values.Max()
            If fromZero AndAlso low > 0 Then low = 0
        End If
        If Not Double.IsNaN(axis.Minimum) Then low = axis.Minimum
        If Not Double.IsNaN(axis.Maximum) Then high = axis.Maximum
        If Not high > low Then high = low + 1
    End Sub

    Private Shared Function TickStep(ByVal range As Double) As Double
        Dim raw As Double = range / 8
        Dim power As Double = Math.Pow(10, Math.Floor(Math.Log10(raw)))
        For Each factor As Double In {1, 2, 5, 10}
            If factor * power >= raw Then Return factor * power
        Next
        Return 10 * power
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Draw(e.Graphics)
    End Sub

    Public Function GetChartBitmap() As Bitmap
        Dim picture As New Bitmap(Width, Height)
        Using g As Graphics = Graphics.FromImage(picture)
            Draw(g)
        End Using
        Return picture
    End Function

    ''' <summary>
    ''' Writes the picture to fileName in ImageFormat: JPEG as it is, PDF as one page that holds it
    ''' as a JPEG image, WMF as a placeable metafile that holds it as a device-independent bitmap.
    ''' </summary>
    Public Sub SaveImage(ByVal fileName As String, ByVal picture As Bitmap)
        ' ImageFormat.Png has no case here, so SaveImage writes no file when that format is set;
        ' dotnetCHARTING writes a PNG image for it.
        Select Case ImageFormat
            Case ImageFormat.Jpg : picture.Save(fileName, Imaging.ImageFormat.Jpeg)
            Case ImageFormat.Pdf : IO.File.WriteAllBytes(fileName, PdfPage(picture))
            Case ImageFormat.Wmf : IO.File.WriteAllBytes(fileName, PlaceableMetafile(picture))
        End Select
    End Sub

    Private Shared Function PdfPage(ByVal picture As Bitmap) As Byte()
        Dim jpeg As New IO.MemoryStream()
        picture.Save(jpeg, Imaging.ImageFormat.Jpeg)
        Dim w As Integer = picture.Width, h As Integer = picture.Height
        Dim content As String = String.Format("q {0} 0 0 {1} 0 0 cm /Im1 Do Q", w, h)
        Dim objects As String() = {
            "<< /Type /Catalog /Pages 2 0 R >>",
            "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
            String.Format("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 {0} {1}] /Resources << /XObject << /Im1 4 0 R >> >> /Contents 5 0 R >>", w, h),
            String.Format("<< /Type /XObject /Subtype /Image /Width {0} /Height {1} /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length {2} >>", w, h, jpeg.Length),
            String.Format("<< /Length {0} >>", content.Length)}
        Dim streams As Byte()() = {Nothing, Nothing, Nothing, jpeg.ToArray(), System.Text.Encoding.ASCII.GetBytes(content)}
        Dim pdf As New IO.MemoryStream()
        Dim write = Sub(text As String) pdf.Write(System.Text.Encoding.ASCII.GetBytes(text), 0, text.Length)
        Dim offsets As New List(Of Long)
        write("%PDF-1.4" & vbLf)
        For i = 0 To objects.Length - 1
            offsets.Add(pdf.Position)
            write((i + 1) & " 0 obj" & vbLf & objects(i) & vbLf)
            If streams(i) IsNot Nothing Then
                write("stream" & vbLf)
                pdf.Write(streams(i), 0, streams(i).Length)
                write(vbLf & "endstream" & vbLf)
            End If
            write("endobj" & vbLf)
        Next
        Dim xref As Long = pdf.Position
        write("xref" & vbLf & "0 " & (objects.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For Each offset In offsets
            write(offset.ToString("0000000000") & " 00000 n " & vbLf)
        Next
        write("trailer" & vbLf & "<< /Size " & (objects.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
        Return pdf.ToArray()
    End Function

    Private Shared Function PlaceableMetafile(ByVal picture As Bitmap) As Byte()
        Dim bmp As New IO.MemoryStream()
        Using rgb As New Bitmap(picture.Width, picture.Height, Imaging.PixelFormat.Format24bppRgb)
            Using g As Graphics = Graphics.FromImage(rgb)
                g.DrawImage(picture, 0, 0)
            End Using
            rgb.Save(bmp, Imaging.ImageFormat.Bmp)
        End Using
        Dim dib As Byte() = bmp.ToArray().Skip(14).ToArray() ' the BMP file less its 14-byte file header
        Dim w As Short = picture.Width, h As Short = picture.Height
        Dim stretchWords As Integer = 14 + dib.Length \ 2
        Dim wmf As New IO.MemoryStream(), wr As New IO.BinaryWriter(wmf)
        ' Placeable header: key, handle, bounds, 96 units per inch, reserved, then the XOR checksum.
        Dim sum As UShort = 0
        For Each word As UShort In {&HCDD7US, &H9AC6US, 0US, 0US, 0US, CUShort(w), CUShort(h), 96US, 0US, 0US}
            wr.Write(word)
            sum = sum Xor word
        Next
        wr.Write(sum)
        ' Metafile header: in memory, 9 words, version 3, size in words, no objects, largest record.
        wr.Write(1US) : wr.Write(9US) : wr.Write(&H300US) : wr.Write(CUInt(9 + 5 + 5 + stretchWords + 3))
        wr.Write(0US) : wr.Write(CUInt(stretchWords)) : wr.Write(0US)
        wr.Write(5UI) : wr.Write(&H20BUS) : wr.Write(0S) : wr.Write(0S) ' SETWINDOWORG
        wr.Write(5UI) : wr.Write(&H20CUS) : wr.Write(h) : wr.Write(w) ' SETWINDOWEXT
        ' STRETCHDIB with SRCCOPY: source height, width, y, x, then the same for the destination.
        wr.Write(CUInt(stretchWords)) : wr.Write(&HF43US) : wr.Write(&HCC0020UI) : wr.Write(0US)
        For Each value As Short In {h, w, 0S, 0S, h, w, 0S, 0S}
            wr.Write(value)
        Next
        wr.Write(dib)
        wr.Write(3UI) : wr.Write(0US) ' EOF
        Return wmf.ToArray()
    End Function

    Private Sub Draw(ByVal g As Graphics)
        g.Clear(If(Background.Color.IsEmpty, Color.White, Background.Color))
        Dim font As Font = Me.Font
        Dim xs As New List(Of Double), ys As New List(Of Double)
        For Each s As Series In SeriesCollection
            For Each el As Element In s.Elements
                xs.Add(el.XValue) : ys.Add(el.YValue)
            Next
        Next
        Dim x0, x1, y0, y1 As Double
        Span(XAxis, xs, False, x0, x1)
        Span(YAxis, ys, True, y0, y1)

        Dim titleHeight As Integer = If(TitleBox.Visible AndAlso Not String.IsNullOrEmpty(Title), font.Height + 4, 0)
        Dim plot As New Rectangle(80, 8 + titleHeight, Width - 95, Height - 50 - titleHeight)
        If plot.Width < 10 OrElse plot.Height < 10 Then Return
        Dim px = Function(x As Double) CSng(plot.Left + (x - x0) / (x1 - x0) * plot.Width)
        Dim py = Function(y As Double) CSng(plot.Bottom - (y - y0) / (y1 - y0) * plot.Height)

        If titleHeight > 0 Then g.DrawString(Title, font, Brushes.Black, plot.Left, 2)
        g.FillRectangle(Brushes.WhiteSmoke, plot)
        g.SetClip(plot)
        For Each m As AxisMarker In XAxis.Markers
            Dim a As Single = px(Math.Min(m.Value, m.ValueHigh)), b As Single = px(Math.Max(m.Value, m.ValueHigh))
            Using brush As New SolidBrush(m.Background.Color)
                g.FillRectangle(brush, a, plot.Top, Math.Max(b - a, 1), plot.Height)
            End Using
            g.DrawString(m.Label.Text, font, Brushes.Black, a, plot.Top + 2)
        Next
        g.ResetClip()

        ' Ticks and their labels.
        Dim stepX As Double = TickStep(x1 - x0), stepY As Double = TickStep(y1 - y0)
        Dim t As Double = Math.Ceiling(x0 / stepX) * stepX
        While t <= x1
            g.DrawLine(Pens.Gray, px(t), plot.Bottom, px(t), plot.Bottom + 4)
            g.DrawString(t.ToString("0.###"), font, Brushes.Black, px(t) - 12, plot.Bottom + 5)
            t += stepX
        End While
        t = Math.Ceiling(y0 / stepY) * stepY
        While t <= y1
            g.DrawLine(Pens.Gray, plot.Left - 4, py(t), plot.Left, py(t))
            Dim text As String = t.ToString("0.###")
            g.DrawString(text, font, Brushes.Black, plot.Left - 6 - g.MeasureString(text, font).Width, py(t) - font.Height \ 2)
            t += stepY
        End While
        g.DrawRectangle(Pens.Gray, plot)
        g.DrawString(XAxis.Label.Text, font, Brushes.Black, plot.Left + plot.Width \ 2 - 30, plot.Bottom + 5 + font.Height)
        Dim state = g.Save()
        g.TranslateTransform(2, plot.Top + (plot.Height + g.MeasureString(YAxis.Label.Text, font).Width) / 2)
        g.RotateTransform(-90)
        g.DrawString(YAxis.Label.Text, font, Brushes.Black, 0, 0)
        g.Restore(state)

        g.SetClip(plot)
        For Each s As Series In SeriesCollection
            Dim colour As Color = If(s.DefaultElement.Color.IsEmpty, Color.Black, s.DefaultElement.Color)
            Using pen As New Pen(colour, Math.Max(s.Line.Width, 1)), brush As New SolidBrush(colour)
                If s.Line.Visible AndAlso s.Line.Width > 0 AndAlso s.Elements.Count > 1 Then
                    g.DrawLines(pen, s.Elements.Select(Function(el) New PointF(px(el.XValue), py(el.YValue))).ToArray())
                End If
                For Each el As Element In s.Elements
                    Dim x As Single = px(el.XValue), y As Single = py(el.YValue)
                    If el.SubValues.Count = 2 Then
                        Dim top As Single = py(el.YValue + Math.Max(el.SubValues(0).Offset, el.SubValues(1).Offset))
                        Dim bottom As Single = py(el.YValue + Math.Min(el.SubValues(0).Offset, el.SubValues(1).Offset))
                        g.DrawLine(Pens.DimGray, x, top, x, bottom)
                        g.DrawLine(Pens.DimGray, x - 3, top, x + 3, top)
                        g.DrawLine(Pens.DimGray, x - 3, bottom, x + 3, bottom)
                    End If
                    DrawMarker(g, pen, brush, s.DefaultElement.Marker, x, y)
                Next
            End Using
        Next
        g.ResetClip()
    End Sub

    Private Shared Sub DrawMarker(ByVal g As Graphics, ByVal pen As Pen, ByVal brush As Brush, ByVal marker As ElementMarker, ByVal x As Single, ByVal y As Single)
        Dim r As Single = marker.Size / 2.0F
        If r <= 0 Then Return
        Select Case marker.Type
            Case ElementMarkerType.BoxCross
                g.DrawRectangle(pen, x - r, y - r, 2 * r, 2 * r)
                g.DrawLine(pen, x - r, y - r, x + r, y + r)
                g.DrawLine(pen, x - r, y + r, x + r, y - r)
            Case ElementMarkerType.Circle
                g.FillEllipse(brush, x - r, y - r, 2 * r, 2 * r)
            Case ElementMarkerType.UpTriangle
                g.FillPolygon(brush, {New PointF(x, y - r), New PointF(x + r, y + r), New PointF(x - r, y + r)})
            Case ElementMarkerType.Diamond
                g.FillPolygon(brush, {New PointF(x, y - r), New PointF(x + r, y), New PointF(x, y + r), New PointF(x - r, y)})
        End Select
    End Sub
End Class
