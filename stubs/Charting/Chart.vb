' STAND-IN: a plain replacement for the chart control of System.Windows.Forms.DataVisualization.
' Mono's copy of that assembly is an empty shell that throws, so on other systems than Windows
' DorvaVel builds against this one. It holds only the types and members that DorvaVel uses and
' keeps what the code sets: chart areas, axes, series and their points, legends and titles. It
' draws them plainly (title, axes with ticks, axis titles, one line per series, the legend) on
' the screen and into the PNG file that SaveImage writes.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum ChartDashStyle
        NotSet
        Dash
        Solid
    End Enum

    Public Enum TickMarkStyle
        None
        InsideArea
        AcrossAxis
    End Enum

    Public Enum BorderSkinStyle
        None
        Emboss
    End Enum

    Public Enum LegendStyle
        Table
        Column
    End Enum

    Public Enum Docking
        Right
        Top
    End Enum

    Public Enum SeriesChartType
        Line
    End Enum

    Public Enum ChartImageFormat
        Png
    End Enum

    ''' <summary>An element that a collection can find by name.</summary>
    Public MustInherit Class ChartNamedElement
        Public Property Name As String = String.Empty
    End Class

    Public Class ChartNamedElementCollection(Of T As {ChartNamedElement, New})
        Inherits Collection(Of T)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As T
            Get
                For Each element As T In Me
                    If element.Name = name Then Return element
                Next
                Throw New ArgumentException("No chart element named '" & name & "'.")
            End Get
        End Property

        Public Overloads Function Add(ByVal name As String) As T
            Dim element As New T With {.Name = name}
            Add(element)
            Return element
        End Function
    End Class

    Public Class BorderSkin
        Public Property SkinStyle As BorderSkinStyle
        Public Property BackColor As Color
        Public Property BorderWidth As Integer
    End Class

    Public Class Grid
        Public Property LineColor As Color = Color.Black
        Public Property LineDashStyle As ChartDashStyle = ChartDashStyle.Solid
    End Class

    Public Class TickMark
        Public Property Enabled As Boolean = True
        Public Property TickMarkStyle As TickMarkStyle = TickMarkStyle.AcrossAxis
    End Class

    Public Class LabelStyle
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8)
    End Class

    Public Class Axis
        Public Property Title As String = String.Empty
        Public Property TitleFont As Font = New Font("Microsoft Sans Serif", 8)
        Public Property LabelStyle As New LabelStyle
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Interval As Double
        Public Property IsMarginVisible As Boolean = True
        Public Property IsLabelAutoFit As Boolean = True
        Public Property MajorGrid As New Grid
        Public Property MajorTickMark As New TickMark
        Public Property MinorTickMark As New TickMark With {.Enabled = False}
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public Property BorderDashStyle As ChartDashStyle
        Public Property AxisX As New Axis
        Public Property AxisY As New Axis
    End Class

    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property Enabled As Boolean = True
        Public Property LegendStyle As LegendStyle
        Public Property Docking As Docking
        Public Property Position As New ElementPosition
    End Class

    Public Class Title
        Public Property Text As String = String.Empty
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8)
    End Class

    Public Class TitleCollection
        Inherits Collection(Of Title)

        Public Overloads Function Add(ByVal text As String) As Title
            Dim title As New Title With {.Text = text}
            Add(title)
            Return title
        End Function
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Public Function AddXY(ByVal xValue As Double, ByVal yValue As Double) As Integer
            Add(New DataPoint With {.XValue = xValue, .YValues = {yValue}})
            Return Count - 1
        End Function
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Public Property ChartArea As String = String.Empty
        Public Property Legend As String = String.Empty
        Public Property BorderColor As Color
        Public Property BorderWidth As Integer = 1
        Public Property Color As Color = Color.Blue
        Public Property ChartType As SeriesChartType
        Public ReadOnly Property Points As New DataPointCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New ChartNamedElementCollection(Of ChartArea)
        Public ReadOnly Property Series As New ChartNamedElementCollection(Of Series)
        Public ReadOnly Property Legends As New ChartNamedElementCollection(Of Legend)
        Public ReadOnly Property Titles As New TitleCollection
        ''' <summary>
        ''' BorderSkin settings are kept but never drawn here; the real Chart draws the chosen skin,
        ''' such as Emboss, around the control.
        ''' </summary>
        Public ReadOnly Property BorderSkin As New BorderSkin
        Public Property BorderlineWidth As Integer = 1
        Public Property BorderlineDashStyle As ChartDashStyle
        Public Property BorderlineColor As Color = Color.Black
        Public Property DataSource As Object

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' The format argument is ignored and a PNG file is always written, whereas the real Chart
        ''' encodes the image in the format it is given.
        ''' </summary>
        Public Sub SaveImage(ByVal imageFileName As String, ByVal format As ChartImageFormat)
            Using picture As New Bitmap(Width, Height), file As New FileStream(imageFileName, FileMode.Create)
                Using graphics As Graphics = Graphics.FromImage(picture)
                    Draw(graphics)
                End Using
                picture.Save(file, ImageFormat.Png)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Draw(e.Graphics)
        End Sub

        ''' <summary>The axis range: Minimum to Maximum where they are set, else the data's own.</summary>
        Private Shared Function Range(ByVal axis As Axis, ByVal values As IEnumerable(Of Double)) As Double()
            Dim low As Double = If(Double.IsNaN(axis.Minimum), If(values.Any(), values.Min(), 0), axis.Minimum)
            Dim high As Double = If(Double.IsNaN(axis.Maximum), If(values.Any(), values.Max(), 1), axis.Maximum)
            If high <= low Then high = low + 1
            Return {low, high, If(axis.Interval > 0, axis.Interval, (high - low) / 5)}
        End Function

        Private Shared Function MakePen(ByVal color As Color, ByVal width As Integer, ByVal style As ChartDashStyle) As Pen
            Return New Pen(color, width) With {.DashStyle = If(style = ChartDashStyle.Dash, DashStyle.Dash, DashStyle.Solid)}
        End Function

        Private Sub Draw(ByVal graphics As Graphics)
            graphics.Clear(Color.White)
            ' The border is drawn even when BorderlineDashStyle is NotSet, its default here; the
            ' real Chart draws no border line in that case.
            Using border As Pen = MakePen(BorderlineColor, BorderlineWidth, BorderlineDashStyle)
                graphics.DrawRectangle(border, 0, 0, Width - 1, Height - 1)
            End Using
            Dim top As Integer = 10
            ' Only the first title is drawn; the real Chart lays out every title in Titles.
            If Titles.Count > 0 Then
                graphics.DrawString(Titles(0).Text, Titles(0).Font, Brushes.Black, New RectangleF(0, top, Width, 30), New StringFormat With {.Alignment = StringAlignment.Center})
                top += 30
            End If
            If ChartAreas.Count = 0 Then Return
            ' Only the first chart area is drawn and each series' ChartArea name is ignored,
            ' whereas the real Chart draws every area with the series assigned to it.
            Dim area As ChartArea = ChartAreas(0)
            Dim drawn As List(Of Series) = Series.Where(Function(s) s.Points.Count > 0).ToList()
            Dim x As Double() = Range(area.AxisX, drawn.SelectMany(Function(s) s.Points).Select(Function(p) p.XValue))
            Dim y As Double() = Range(area.AxisY, drawn.SelectMany(Function(s) s.Points).Select(Function(p) p.YValues(0)))
            Dim plot As New Rectangle(80, top + 20, Width - 110, Height - top - 85)
            If plot.Width <= 0 OrElse plot.Height <= 0 Then Return
            Dim toX As Func(Of Double, Single) = Function(v) CSng(plot.Left + (v - x(0)) / (x(1) - x(0)) * plot.Width)
            Dim toY As Func(Of Double, Single) = Function(v) CSng(plot.Bottom - (v - y(0)) / (y(1) - y(0)) * plot.Height)

            Using grid As Pen = MakePen(area.AxisX.MajorGrid.LineColor, 1, area.AxisX.MajorGrid.LineDashStyle)
                For tick As Double = x(0) To x(1) + x(2) / 1000 Step x(2)
                    graphics.DrawLine(grid, toX(tick), plot.Top, toX(tick), plot.Bottom)
                    graphics.DrawString(tick.ToString("G4"), area.AxisX.LabelStyle.Font, Brushes.Black, toX(tick), plot.Bottom + 4, New StringFormat With {.Alignment = StringAlignment.Center})
                Next
            End Using
            Using grid As Pen = MakePen(area.AxisY.MajorGrid.LineColor, 1, area.AxisY.MajorGrid.LineDashStyle)
                For tick As Double = y(0) To y(1) + y(2) / 1000 Step y(2)
                    graphics.DrawLine(grid, plot.Left, toY(tick), plot.Right, toY(tick))
                    graphics.DrawString(tick.ToString("G4"), area.AxisY.LabelStyle.Font, Brushes.Black, plot.Left - 4, toY(tick) - 7, New StringFormat With {.Alignment = StringAlignment.Far})
                Next
            End Using
            graphics.DrawRectangle(Pens.Black, plot)
            graphics.DrawString(area.AxisX.Title, area.AxisX.TitleFont, Brushes.Black, New RectangleF(plot.Left, plot.Bottom + 24, plot.Width, 24), New StringFormat With {.Alignment = StringAlignment.Center})
            Dim state As GraphicsState = graphics.Save()
            graphics.TranslateTransform(8, plot.Bottom)
            graphics.RotateTransform(-90)
            graphics.DrawString(area.AxisY.Title, area.AxisY.TitleFont, Brushes.Black, New RectangleF(0, 0, plot.Height, 24), New StringFormat With {.Alignment = StringAlignment.Center})
            graphics.Restore(state)

            graphics.SetClip(plot)
            For Each line As Series In drawn.Where(Function(s) s.Points.Count > 1)
                Using pen As New Pen(line.Color, line.BorderWidth)
                    graphics.DrawLines(pen, line.Points.Select(Function(p) New PointF(toX(p.XValue), toY(p.YValues(0)))).ToArray())
                End Using
            Next
            graphics.ResetClip()

            ' One legend listing every drawn series is placed inside the plot's upper right
            ' corner, ignoring Docking, Position, LegendStyle and each series' Legend name, which
            ' the real Chart uses to place legends and pick their entries.
            If Legends.Any(Function(l) l.Enabled) Then
                Dim entryTop As Integer = plot.Top + 6
                For Each line As Series In drawn
                    Using pen As New Pen(line.Color, 2)
                        graphics.DrawLine(pen, plot.Right - 150, entryTop + 8, plot.Right - 125, entryTop + 8)
                    End Using
                    graphics.DrawString(line.Name, Font, Brushes.Black, plot.Right - 120, entryTop)
                    entryTop += 18
                Next
            End If
        End Sub
    End Class

End Namespace
