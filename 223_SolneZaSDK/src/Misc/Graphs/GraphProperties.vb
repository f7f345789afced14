' Value type that bundles every setting for drawing a graph: size, back color and number format,
' fonts and colors for title, labels and legend, and pen colors and widths. It also holds switches
' for an optional shadow, fill and min, max and average marks, plus title and axis text, the names
' of the X and Y data columns, a Y ceiling, and a text watermark and an image watermark placed
' with ImageWatermark positions. As a Structure, assigning it copies the fields, but Font fields
' are references, so the copies share the same Font objects.
Imports System.Drawing
Imports System.Web.UI.WebControls
Imports SolneZa.SDK.Misc

Namespace Misc.Graphs
    Public Structure GraphProperties
        Public BackColor As Color
        Public Height As Integer
        Public Width As Integer
        Public NumberFormat As String

        Public TitleFont As Font
        Public TitleColor As Color
        Public LabelFont As Font
        Public LabelColor As Color
        Public LegendFont As Font
        Public LegendColor As Color

        Public GridPenColor As Color

        Public MainPenColor As Color
        Public MainPenWidth As Single
        Public MainFontColor As Color

        ''' <summary>
        ''' A new structure leaves ShowShadow False and ShadowOffset zero, so a shadow appears only
        ''' once both are set.
        ''' </summary>
        Public ShowShadow As Boolean
        Public ShadowOffset As Integer
        Public ShadowColor As Color

        Public ShowFill As Boolean

        Public ShowMin As Boolean
        Public ShowMax As Boolean
        Public ShowAverage As Boolean

        Public AveragePenColor As Color
        Public AveragePenWidth As Single

        Public MaxColor As Color
        Public MinColor As Color

        Public Title As String
        Public ShowTitle As Boolean

        Public XLabel As String
        Public YLabel As String

        Public XvaluesColumn As String
        Public YValuesColumn As String

        Public MaxYValue As Double

        Public WaterMarkText As String
        Public WaterMarkTextVerticalPosition As ImageWatermark.VerticalPosition
        Public WaterMarkTextHorizontalPosition As ImageWatermark.HorizontalPosition
        Public WaterMarkFont As Font
        Public WaterMarkColor As Color

        Public WaterMarkImage As String
        Public WaterMarkImageTransparency As Single
        Public WaterMarkImageVerticalPosition As ImageWatermark.VerticalPosition
        Public WaterMarkImageHorizontalPosition As ImageWatermark.HorizontalPosition
    End Structure
End Namespace
