' Draws a DataTable as a line chart with NPlot and encodes it as a PNG in memory. Optional layers
' are a shaded fill, an average line, min/max markers and a legend. ImageWatermark then decodes
' that PNG, stamps an image and then text onto it, and re-encodes it, so the text lands on top of
' the image. The save helpers write the stream to a file, or to a web temp folder whose old files
' are pruned. CreateGraphInMemory changes the caller's table (adds columns, may wrap it in a
' DataSet) and the caller's properties (XvaluesColumn and the Show flags), so neither should be
' reused expecting its original state.
Imports System.IO
Imports System.Drawing
Imports NPlot

Namespace Misc.Graphs
Public Class GraphGenerator
    ''' <summary>
    ''' Used only by GetDefaultProperties; callers that build their own properties must set Width
    ''' and Height themselves.
    ''' </summary>
    Public Const DefaultWidth As Integer = 695
    Public Const DefaultHeight As Integer = 300


    ''' <summary>
    ''' Builds the layers, then styles the surface and renders it, then applies the watermarks; the
    ''' caller owns and must dispose the returned stream.
    ''' </summary>
    Public Shared Function CreateGraphInMemory(ByVal data As DataTable, ByVal graphProps As GraphProperties) As MemoryStream
        ' The average, min and max overlays are switched off on Linux by overwriting the caller's
        ' flags, which also suppresses the legend further down.
        If (Server.GetCurrentOperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux) Then
            graphProps.ShowMin = False
            graphProps.ShowMax = False
            graphProps.ShowAverage = False
        End If

        Dim plotSurface = New NPlot.Bitmap.PlotSurface2D(graphProps.Width, graphProps.Height)

        Dim yDataSum As Double = 0
        ' The Y sum gates the fill, average, min, max and legend, so an empty table or a series
        ' whose total is zero or negative draws only the grid and the bare line.
        If data.Rows.Count > 0 Then
            yDataSum = data.Compute("Sum(" + graphProps.YValuesColumn + ")", String.Empty)
        End If

        Dim axisGrid = New Grid()
        axisGrid.VerticalGridType = Grid.GridType.Fine
        axisGrid.HorizontalGridType = Grid.GridType.Fine
        axisGrid.MinorGridPen.Color = graphProps.GridPenColor
        axisGrid.MajorGridPen.Color = graphProps.GridPenColor

        Dim mainPlot = New LinePlot
        mainPlot.ShowInLegend = False
        mainPlot.Pen.Width = graphProps.MainPenWidth
        mainPlot.Shadow = graphProps.ShowShadow
        mainPlot.ShadowColor = graphProps.ShadowColor
        mainPlot.Color = graphProps.MainPenColor
        ' The Integer overload of Point packs X into the low 16 bits and Y into the high 16 bits,
        ' so the default offset of -1 gives (-1, -1).
        mainPlot.ShadowOffset = New Point(graphProps.ShadowOffset)
        mainPlot.Pen.LineJoin = Drawing2D.LineJoin.Bevel

        Dim dateString As String

        Dim ms As DateTime
        ' Only the first row is tested; if a string X column parses as a date there, every row is
        ' converted into a new DateTime column, treated as UTC, shifted to the current time zone,
        ' and XvaluesColumn is redirected to that column for all later plots.
        If (data.Rows.Count > 0 And data.Columns(graphProps.XvaluesColumn).DataType Is GetType(String) AndAlso DateTime.TryParse(data.Rows(0)(graphProps.XvaluesColumn), ms)) Then
            dateString = graphProps.XvaluesColumn + "Date"
            data.Columns.Add(New DataColumn(dateString, GetType(DateTime)))
            For Each r As DataRow In data.Rows
                r(dateString) = Dates.UniversalTimeToCurrentTimeZone(DateTime.SpecifyKind(CDate(r(graphProps.XvaluesColumn)), DateTimeKind.Utc))
            Next
            graphProps.XvaluesColumn = dateString
        End If

        ' Every plot reads DefaultView, so sorting here makes the line run in X order instead of
        ' table order.
        data.DefaultView.Sort = graphProps.XvaluesColumn

        ' GetXml below needs the table to belong to a DataSet, so a standalone table is wrapped; a
        ' table already in a DataSet keeps it.
        If data.DataSet Is Nothing Then
            Dim graphDataSet As New DataSet("GraphData")
            graphDataSet.Tables.Add(data)
        End If

        If Utility.IsDebugEnabled() Then
            ' Overwrites the same file on each call, so only the last chart's data is kept.
            File.WriteAllText(Path.Combine(Utility.GetTempPath(), "GraphData.xml"), data.DataSet.GetXml())
        End If

        mainPlot.DataSource = data.DefaultView
        mainPlot.AbscissaData = graphProps.XvaluesColumn
        mainPlot.OrdinateData = graphProps.YValuesColumn


        ' A constant-zero line gives FilledRegion a baseline, so the area between the main line
        ' and Y = 0 is shaded; both are added before the grid and the main line.
        If (graphProps.ShowFill AndAlso data.Rows.Count > 0 AndAlso yDataSum > 0) Then
            ' The table must not already contain a column named Zero, Average, Min or Max when the
            ' matching option is on, because adding a duplicate column name throws.
            Dim dc As New DataColumn("Zero", GetType(Integer), "0")
            data.Columns.Add(dc)

            Dim axisPlot = New LinePlot
            axisPlot.Color = graphProps.MainPenColor
            axisPlot.ShowInLegend = False
            axisPlot.DataSource = data.DefaultView
            axisPlot.AbscissaData = graphProps.XvaluesColumn
            axisPlot.OrdinateData = "Zero"

            Dim fill = New FilledRegion(mainPlot, axisPlot)

            plotSurface.Add(axisPlot)
            plotSurface.Add(fill)
        End If

        plotSurface.Add(axisGrid)
        plotSurface.Add(mainPlot)


        If (graphProps.ShowAverage AndAlso data.Rows.Count > 0 AndAlso yDataSum > 0) Then

            ' The Avg aggregate gives every row the same value, so the line is flat; for Y values
            ' 2, 4 and 9 each row holds 5, and the label reads "Average: 5".
            data.Columns.Add("Average", GetType(Double), "Avg(" + graphProps.YValuesColumn + ")")

            Dim avgPlot = New LinePlot
            avgPlot.DataSource = data.DefaultView
            avgPlot.AbscissaData = graphProps.XvaluesColumn
            avgPlot.OrdinateData = "Average"
            avgPlot.Color = graphProps.AveragePenColor
            ' A Nothing format compares equal to an empty string in VB, so it takes the
            ' unformatted branch instead of failing in ToString.
            If (graphProps.NumberFormat <> String.Empty) Then
                avgPlot.Label = String.Format("Average: {0}", CDbl(data.Rows(0)("Average")).ToString(graphProps.NumberFormat))
            Else
                avgPlot.Label = String.Format("Average: {0}", data.Rows(0)("Average"))
            End If
            avgPlot.Pen.Width = graphProps.AveragePenWidth


            plotSurface.Add(avgPlot)
        End If

        If (graphProps.ShowMin AndAlso data.Rows.Count > 0 AndAlso yDataSum > 0) Then

            ' The aggregate column holds the minimum in every row, and the filter keeps only rows
            ' whose Y equals it; for Y = 3, 1, 5, 1 two flags are drawn, one at each 1.
            data.Columns.Add("Min", GetType(Double), "Min(" + graphProps.YValuesColumn + ")")
            Dim minDataView = New DataView(data)
            minDataView.RowFilter = "Min=" + graphProps.YValuesColumn

            Dim minPlot = New PointPlot
            minPlot.DataSource = minDataView
            minPlot.AbscissaData = graphProps.XvaluesColumn
            minPlot.OrdinateData = "Min"
            ' A flag of size 6 with a 2-pixel pen; the max markers use a triangle so the two can
            ' be told apart.
            minPlot.Marker = New Marker(Marker.MarkerType.FlagUp, 6, New Pen(graphProps.MinColor, 2))
            If (graphProps.NumberFormat <> String.Empty) Then
                minPlot.Label = String.Format("Min: {0}", CDbl(data.Rows(0)("Min")).ToString(graphProps.NumberFormat))
            Else
                minPlot.Label = String.Format("Min: {0}", data.Rows(0)("Min"))
            End If
            plotSurface.Add(minPlot)

        End If

        If (graphProps.ShowMax AndAlso data.Rows.Count > 0 AndAlso yDataSum > 0) Then
            ' Same pattern as the minimum: every row whose Y equals the maximum gets a marker.
            data.Columns.Add("Max", GetType(Double), "Max(" + graphProps.YValuesColumn + ")")
            Dim maxDataView = New DataView(data)
            maxDataView.RowFilter = "Max=" + graphProps.YValuesColumn

            Dim maxPlot = New PointPlot
            maxPlot.DataSource = maxDataView
            maxPlot.AbscissaData = graphProps.XvaluesColumn
            maxPlot.OrdinateData = "Max"
            maxPlot.Marker = New Marker(Marker.MarkerType.TriangleUp, 6, New Pen(graphProps.MaxColor, 2))
            If (graphProps.NumberFormat <> String.Empty) Then
                maxPlot.Label = String.Format("Max: {0}", CDbl(data.Rows(0)("Max")).ToString(graphProps.NumberFormat))
            Else
                maxPlot.Label = String.Format("Max: {0}", data.Rows(0)("Max"))
            End If

            plotSurface.Add(maxPlot)
        End If

        plotSurface.BackColor = graphProps.BackColor
        plotSurface.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        plotSurface.TitleColor = graphProps.TitleColor
        plotSurface.TitleFont = graphProps.TitleFont
        plotSurface.XAxis1.LabelFont = graphProps.LabelFont
        plotSurface.XAxis1.Color = graphProps.LabelColor
        plotSurface.YAxis1.LabelFont = graphProps.LabelFont
        plotSurface.YAxis1.Color = graphProps.LabelColor

        ' The main, baseline and fill layers are hidden from the legend, so it lists at most the
        ' three overlay labels, which fit the three vertical slots.
        If ((graphProps.ShowAverage Or graphProps.ShowMax Or graphProps.ShowMin) AndAlso data.Rows.Count > 0 AndAlso yDataSum > 0) Then
            Dim legend As New Legend()
            legend.NumberItemsVertically = 3
            legend.VerticalEdgePlacement = Legend.Placement.Outside
            legend.AttachTo(NPlot.PlotSurface2D.XAxisPosition.Bottom, NPlot.PlotSurface2D.YAxisPosition.Left)
            legend.HorizontalEdgePlacement = Legend.Placement.Outside
            ' This second assignment replaces the Outside value set above, so the legend sits
            ' inside along the vertical edge.
            legend.VerticalEdgePlacement = NPlot.Legend.Placement.Inside
            legend.XOffset = 0
            legend.YOffset = 25
            legend.BorderStyle = LegendBase.BorderType.None
            legend.Font = graphProps.LegendFont
            legend.TextColor = graphProps.LegendColor
            plotSurface.Legend = legend
        End If

        ' A title appears only when ShowTitle is set and the text is non-empty; otherwise the
        ' title is cleared.
        If graphProps.ShowTitle AndAlso graphProps.Title IsNot Nothing AndAlso Not graphProps.Title.Equals(String.Empty) Then
            plotSurface.Title = graphProps.Title
        Else
            plotSurface.Title = String.Empty
        End If
        plotSurface.XAxis1.Label = graphProps.XLabel
        plotSurface.YAxis1.Label = graphProps.YLabel
        ' The Y axis always starts at 0; the top is fixed only when MaxYValue is not -1, the value
        ' used by the defaults to leave the maximum to NPlot.
        plotSurface.YAxis1.WorldMin = 0

        If graphProps.NumberFormat IsNot Nothing AndAlso graphProps.NumberFormat <> String.Empty Then
            ' Turns a bare .NET format into a composite one, so "N2" becomes "{0:N2}".
            plotSurface.YAxis1.NumberFormat = "{0:" + graphProps.NumberFormat + "}"
        End If

        If (Not graphProps.MaxYValue = -1) Then
            plotSurface.YAxis1.WorldMax = graphProps.MaxYValue
        End If

        ' Renders the chart so that ToStream encodes the finished image.
        plotSurface.Refresh()

        Dim stream As MemoryStream = plotSurface.ToStream(Drawing.Imaging.ImageFormat.Png)

        ' Each watermark step decodes the current PNG, draws on the bitmap, and swaps in a freshly
        ' encoded stream before disposing that bitmap.
        If (graphProps.WaterMarkImage IsNot Nothing AndAlso Not graphProps.WaterMarkImage.Equals(String.Empty)) Then
            ' add logo or image
            Dim image = New ImageWatermark(stream)
            image.AddWaterMarkImage(graphProps.WaterMarkImage, graphProps.WaterMarkImageVerticalPosition, graphProps.WaterMarkImageHorizontalPosition, graphProps.WaterMarkImageTransparency)
            stream = image.ImageStream
            image.Image.Dispose()
        End If

        If (graphProps.WaterMarkText IsNot Nothing AndAlso Not graphProps.WaterMarkText.Equals(String.Empty)) Then
            Dim waterMark = New ImageWatermark(stream)
            waterMark.AddWaterMark(graphProps.WaterMarkText, graphProps.WaterMarkFont, graphProps.WaterMarkColor, graphProps.WaterMarkTextVerticalPosition, graphProps.WaterMarkTextHorizontalPosition)
            stream = waterMark.ImageStream
            waterMark.Image.Dispose()
        End If

        Return stream

    End Function
    ''' <summary>
    ''' The defaults leave both watermark strings empty and all three overlays off, and they set
    ''' MaxYValue to -1 so the Y maximum is automatic.
    ''' </summary>
    Public Shared Function GetDefaultProperties() As GraphProperties
        Return New GraphProperties() With {.BackColor = Color.White, .Width = DefaultWidth, .Height = DefaultHeight, _
                                            .ShowTitle = True, .TitleColor = Color.Black, .TitleFont = New Font("Tahoma", 10, FontStyle.Regular, GraphicsUnit.Point), _
                                            .LabelColor = Color.Black, .LabelFont = New Font("Tahoma", 8, FontStyle.Regular, GraphicsUnit.Point), _
                                            .LegendColor = Color.Black, .LegendFont = New Font("Tahoma", 8, FontStyle.Regular, GraphicsUnit.Point), _
                                            .GridPenColor = Color.LightGray, .ShadowColor = Color.DarkGray, .ShowShadow = True, .ShadowOffset = -1, _
                                            .ShowFill = True, .AveragePenColor = Color.Yellow, .AveragePenWidth = 1.5, _
                                            .MaxColor = Color.Red, .MinColor = Color.Blue, .ShowMax = False, .ShowMin = False, .ShowAverage = False, _
                                            .MainPenColor = Color.LightSteelBlue, .MainPenWidth = 1, _
                                            .WaterMarkTextHorizontalPosition = ImageWatermark.HorizontalPosition.Right, .WaterMarkTextVerticalPosition = ImageWatermark.VerticalPosition.Bottom, .WaterMarkText = String.Empty, .WaterMarkFont = New Font("Tahoma", 8, FontStyle.Regular), .WaterMarkColor = Color.DarkGray, _
                                            .WaterMarkImage = String.Empty, .WaterMarkImageTransparency = 0.25, .WaterMarkImageHorizontalPosition = ImageWatermark.HorizontalPosition.Center, .WaterMarkImageVerticalPosition = ImageWatermark.VerticalPosition.Center, _
                                            .MaxYValue = -1}

    End Function
    ''' <summary>
    ''' WriteTo copies the whole buffer whatever the stream's position is, and FileMode.Create
    ''' overwrites an existing file. The chart is closed only on success, and any exception gives
    ''' False.
    ''' </summary>
    Public Shared Function SaveGraphToFile(ByVal file As String, ByVal chart As MemoryStream) As Boolean
        Try
            Using fileStream As New FileStream(file, FileMode.Create)
                chart.WriteTo(fileStream)
            End Using
            chart.Close()
        Catch
            Return False
        End Try
        Return True
    End Function
    Public Shared Function SaveGraphToTempWebFolder(ByVal chart As MemoryStream) As System.Web.UI.WebControls.Image
        ' Needs a current HttpContext; the site-relative path is mapped to disk and created on
        ' first use.
        Dim chartDir As String = System.Web.HttpContext.Current.Server.MapPath("/Temp/Graphs/")
        If (Not Directory.Exists(chartDir)) Then
            Directory.CreateDirectory(chartDir)
        End If
        Dim chartDirInfo As New DirectoryInfo(chartDir)

        ' Any file last written more than an hour ago is deleted; one written at 10:00 goes on the
        ' first call after 11:00.
        For Each item In chartDirInfo.GetFiles()
            If (item.LastWriteTime.AddHours(1) < DateTime.Now) Then
                item.Delete()
            End If
        Next

        ' A new Guid names each file, so concurrent requests do not collide, and the same Guid
        ' builds the returned URL.
        Dim Id As Guid = Guid.NewGuid()
        If Not SaveGraphToFile((Path.Combine(chartDir, String.Format("{0}.png", Id.ToString()))), chart) Then
            ' Returns Nothing when the file could not be written.
            Return Nothing
        End If

        Dim img As New System.Web.UI.WebControls.Image()
        img.ImageUrl = String.Format("/Temp/Graphs/{0}.png", Id.ToString)
        Return img
    End Function

    ''' <summary>
    ''' Renders and saves in one step; the Using disposes the intermediate stream even if saving
    ''' fails.
    ''' </summary>
    Public Shared Function SaveGraphToTempWebFolder(ByVal data As DataTable, ByVal ChartProps As GraphProperties) As System.Web.UI.WebControls.Image
        Using chart As MemoryStream = CreateGraphInMemory(data, ChartProps)
            Return SaveGraphToTempWebFolder(chart)
        End Using
    End Function
End Class


''' <summary>
''' Holds one bitmap, decoded from a file path or a stream, and draws text or another image onto it
''' in place. Each Add method opens its own Graphics and disposes it when done, so calls can be
''' repeated.
''' </summary>
Public Class ImageWatermark
    Private _image As Drawing.Bitmap
    Private _graphics As Drawing.Graphics
    Public Enum VerticalPosition
        Top = 1
        Center = 2
        Bottom = 3
    End Enum
    Public Enum HorizontalPosition
        Left = 1
        Center = 2
        Right = 3
    End Enum
    Public Sub New(ByVal physicalPathToImage As String)
        ' GDI+ requires the source stream to stay open for the bitmap's lifetime, so a stream
        ' passed to the stream overload must not be closed while this object is in use.
        _image = New Drawing.Bitmap(physicalPathToImage)
    End Sub
    Public Sub New(ByVal ImageStream As IO.Stream)
        _image = New Drawing.Bitmap(ImageStream)
    End Sub

    Public Sub AddWaterMark(ByVal watermark As String)
        Dim font As New Font("Tahoma", 8, FontStyle.Regular)
        AddWaterMark(watermark, font, Color.DarkGray, VerticalPosition.Bottom, HorizontalPosition.Right)
    End Sub
    Public Sub AddWaterMark(ByVal watermark As String, ByVal font As Font, ByVal color As Color, ByVal vpos As VerticalPosition, ByVal hpos As HorizontalPosition)
        SetGraphicsObject()
        Dim x As Single = 0
        Dim y As Single = 0
        ' The text is measured in the same font so that it can be aligned; for a 695×300 image and
        ' text measuring 100×13, bottom-right puts it at (595, 287).
        Dim watermarkSize As Drawing.SizeF = _graphics.MeasureString(watermark, font)
        Select Case vpos
            Case VerticalPosition.Bottom
                y = _image.Height - watermarkSize.Height
                Exit Select
            Case VerticalPosition.Top
                y = 0
                Exit Select
            Case VerticalPosition.Center
                ' Centring subtracts half the text height from half the image height, so 300 and
                ' 13 give 143.5.
                y = (_image.Height / 2) - (watermarkSize.Height / 2)
                Exit Select
        End Select
        Select Case hpos
            Case HorizontalPosition.Right
                x = _image.Width - watermarkSize.Width
                Exit Select
            Case HorizontalPosition.Left
                x = 0
                Exit Select
            Case HorizontalPosition.Center
                x = (_image.Width / 2) - (watermarkSize.Width / 2)
                Exit Select
        End Select
        ' Write out the string 
        Using brush As New Drawing.SolidBrush(color)
            _graphics.DrawString(watermark, font, brush, x, y)
        End Using
        ' Disposed here, so the next Add call must fetch a new Graphics through SetGraphicsObject.
        _graphics.Dispose()
    End Sub
    Public Sub AddWaterMarkImage(ByVal watermark As String, ByVal vpos As VerticalPosition, ByVal hpos As HorizontalPosition, ByVal transparency As Single)
        SetGraphicsObject()

        ' The watermark is loaded from a file path and disposed after it is drawn.
        Dim Image As New Drawing.Bitmap(watermark)
        ' x and y are inferred as Integer, so the centring results below are rounded to even: (695
        ' / 2) - (100 / 2) = 297.5 becomes 298.
        Dim x = 0, y = 0
        Select Case vpos
            Case VerticalPosition.Bottom
                y = _image.Height - Image.Height
                Exit Select
            Case VerticalPosition.Top
                y = 0
                Exit Select
            Case VerticalPosition.Center
                y = (_image.Height / 2) - (Image.Height / 2)
                Exit Select
        End Select
        Select Case hpos
            Case HorizontalPosition.Right
                x = _image.Width - Image.Width
                Exit Select
            Case HorizontalPosition.Left
                x = 0
                Exit Select
            Case HorizontalPosition.Center
                x = (_image.Width / 2) - (Image.Width / 2)
                Exit Select
        End Select


        Dim imageAttributes As New Drawing.Imaging.ImageAttributes()
        Dim colorMatrix As New Drawing.Imaging.ColorMatrix()
        Dim rect As New Drawing.Rectangle(x, y, Image.Width, Image.Height)
        ' The identity matrix with its alpha scale set here draws the image at that opacity; the
        ' default 0.25 gives 25%.
        colorMatrix.Matrix33 = transparency
        imageAttributes.SetColorMatrix(colorMatrix)

        _graphics.DrawImage(Image, rect, 0, 0, Image.Width, Image.Height, Drawing.GraphicsUnit.Pixel, imageAttributes)
        Image.Dispose()
        _graphics.Dispose()

    End Sub
    Private Sub SetGraphicsObject()
        _graphics = GetGraphicsObject(_image)
    End Sub
    ''' <summary>
    ''' Graphics.FromImage throws for indexed pixel formats; in that case the bitmap is redrawn onto
    ''' a new full-colour bitmap, which replaces _image and is the one drawn on.
    ''' </summary>
    Private Function GetGraphicsObject(ByVal bitmap As Drawing.Bitmap) As Drawing.Graphics
        Try
            Return Drawing.Graphics.FromImage(_image)
        Catch
            Dim copy As New Drawing.Bitmap(_image.Width, _image.Height)
            Dim g As Drawing.Graphics = Drawing.Graphics.FromImage(copy)
            g.DrawImage(_image, New Drawing.Rectangle(0, 0, copy.Width, copy.Height), 0, 0, _image.Width, _image.Height, Drawing.GraphicsUnit.Pixel)
            _image = copy
            Return g
        End Try

    End Function

    Public ReadOnly Property Image() As Drawing.Bitmap
        Get
            Return _image
        End Get
    End Property

    ''' <summary>
    ''' Each read encodes a new PNG stream and leaves its position at the end of the data.
    ''' </summary>
    Public ReadOnly Property ImageStream() As IO.MemoryStream
        Get
            Dim _stream As New MemoryStream
            _image.Save(_stream, Drawing.Imaging.ImageFormat.Png)
            Return _stream
        End Get
    End Property
End Class
End Namespace
