' Stand-in for the OxyPlot.Wpf package (not served): a plain renderer of OxyPlot.Core plot models on a
' WPF DrawingContext, with the PlotView control and the PngExporter the views use.
Imports System.Globalization
Imports System.IO
Imports System.Windows.Media.Imaging

Namespace OxyPlot.Wpf

    ''' <summary>Shows a PlotModel; the model's InvalidatePlot (from any thread) redraws it.</summary>
    Public Class PlotView
        Inherits FrameworkElement
        Implements IPlotView

        ''' <summary>
        ''' Unlike OxyPlot.Wpf, whose PlotView is a templated Control with a Controller property,
        ''' this stub is a plain FrameworkElement that draws the model itself in OnRender, so
        ''' Control members such as Background, Padding or Template are not on it.
        ''' </summary>
        Public Shared ReadOnly ModelProperty As DependencyProperty = DependencyProperty.Register("Model", GetType(PlotModel), GetType(PlotView), New PropertyMetadata(Nothing, AddressOf OnModelChanged))

        Private _model As PlotModel

        Public Property Model As PlotModel
            Get
                Return CType(GetValue(ModelProperty), PlotModel)
            End Get
            Set(ByVal value As PlotModel)
                SetValue(ModelProperty, value)
            End Set
        End Property

        Private Shared Sub OnModelChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
            Dim view = CType(d, PlotView)
            If e.OldValue IsNot Nothing Then CType(e.OldValue, IPlotModel).AttachPlotView(Nothing)
            view._model = CType(e.NewValue, PlotModel)
            If view._model IsNot Nothing Then CType(view._model, IPlotModel).AttachPlotView(view)
            view.InvalidatePlot(True)
        End Sub

        ''' <summary>Updates the model (its data too when updateData) and redraws on the UI thread.</summary>
        Public Sub InvalidatePlot(Optional ByVal updateData As Boolean = True) Implements IPlotView.InvalidatePlot
            Dim model = _model
            If model IsNot Nothing Then
                SyncLock model.SyncRoot
                    CType(model, IPlotModel).Update(updateData)
                End SyncLock
            End If
            Dispatcher.BeginInvoke(New Action(AddressOf InvalidateVisual))
        End Sub

        Protected Overrides Sub OnRender(ByVal dc As DrawingContext)
            Dim model = _model
            If model Is Nothing OrElse ActualWidth <= 0 OrElse ActualHeight <= 0 Then Return
            SyncLock model.SyncRoot
                If model.Background.IsVisible() Then dc.DrawRectangle(WpfRenderContext.ToBrush(model.Background), Nothing, New Rect(RenderSize))
                CType(model, IPlotModel).Render(New WpfRenderContext(dc), ActualWidth, ActualHeight)
            End SyncLock
        End Sub

        Public ReadOnly Property ActualModel As PlotModel Implements IPlotView.ActualModel
            Get
                Return _model
            End Get
        End Property

        Private ReadOnly Property ViewModel As Model Implements IView.ActualModel
            Get
                Return _model
            End Get
        End Property

        ' No mouse or keyboard control, tracker, zoom rectangle or clipboard in this stand-in.
        Private ReadOnly Property ActualController As IController Implements IView.ActualController
            Get
                Return Nothing
            End Get
        End Property

        Private ReadOnly Property ClientArea As OxyRect Implements IView.ClientArea
            Get
                Return New OxyRect(0, 0, ActualWidth, ActualHeight)
            End Get
        End Property

        Private Sub SetCursorType(ByVal cursorType As CursorType) Implements IView.SetCursorType
        End Sub

        Private Sub HideZoomRectangle() Implements IView.HideZoomRectangle
        End Sub

        Private Sub ShowZoomRectangle(ByVal rectangle As OxyRect) Implements IView.ShowZoomRectangle
        End Sub

        Private Sub HideTracker() Implements IPlotView.HideTracker
        End Sub

        Private Sub ShowTracker(ByVal trackerHitResult As TrackerHitResult) Implements IPlotView.ShowTracker
        End Sub

        Private Sub SetClipboardText(ByVal text As String) Implements IPlotView.SetClipboardText
        End Sub
    End Class

    Public NotInheritable Class PngExporter
        ''' <summary>Writes the model as a PNG image of width x height (in 1/96 inch) at resolution dpi.</summary>
        Public Shared Sub Export(ByVal model As IPlotModel, ByVal stream As Stream, ByVal width As Integer, ByVal height As Integer, ByVal background As OxyColor, Optional ByVal resolution As Double = 96)
            Dim visual As New DrawingVisual()
            Using dc = visual.RenderOpen()
                If background.IsVisible() Then dc.DrawRectangle(WpfRenderContext.ToBrush(background), Nothing, New Rect(0, 0, width, height))
                model.Update(True)
                model.Render(New WpfRenderContext(dc), width, height)
            End Using
            Dim bitmap As New RenderTargetBitmap(CInt(width * resolution / 96), CInt(height * resolution / 96), resolution, resolution, PixelFormats.Pbgra32)
            bitmap.Render(visual)
            Dim encoder As New PngBitmapEncoder()
            encoder.Frames.Add(BitmapFrame.Create(bitmap))
            encoder.Save(stream)
        End Sub
    End Class

    ''' <summary>Draws OxyPlot's lines, polygons and text on a WPF DrawingContext.</summary>
    Friend Class WpfRenderContext
        Inherits RenderContextBase

        Private ReadOnly _dc As DrawingContext
        Private _clips As Integer

        Public Sub New(ByVal dc As DrawingContext)
            _dc = dc
            RendersToScreen = True
        End Sub

        Friend Shared Function ToBrush(ByVal c As OxyColor) As Brush
            If Not c.IsVisible() Then Return Nothing
            Dim brush As New SolidColorBrush(Color.FromArgb(c.A, c.R, c.G, c.B))
            brush.Freeze()
            Return brush
        End Function

        Private Shared Function ToPen(ByVal c As OxyColor, ByVal thickness As Double, ByVal dashArray As Double(), ByVal lineJoin As LineJoin) As Pen
            If Not c.IsVisible() OrElse thickness <= 0 Then Return Nothing
            Dim pen As New Pen(ToBrush(c), thickness) With {.LineJoin = If(lineJoin = LineJoin.Round, PenLineJoin.Round, If(lineJoin = LineJoin.Bevel, PenLineJoin.Bevel, PenLineJoin.Miter))}
            If dashArray IsNot Nothing Then pen.DashStyle = New DashStyle(dashArray, 0)
            Return pen
        End Function

        Private Shared Function ToGeometry(ByVal points As IList(Of ScreenPoint), ByVal closed As Boolean) As StreamGeometry
            Dim geometry As New StreamGeometry()
            Using ctx = geometry.Open()
                ctx.BeginFigure(New Point(points(0).X, points(0).Y), True, closed)
                ctx.PolyLineTo(points.Skip(1).Select(Function(p) New Point(p.X, p.Y)).ToList(), True, True)
            End Using
            geometry.Freeze()
            Return geometry
        End Function

        ''' <summary>
        ''' The aliased flag is ignored in this stub, here and in DrawPolygon, so edges are always
        ''' antialiased, unlike OxyPlot.Wpf, which draws the shape with aliased edges when the flag
        ''' is set.
        ''' </summary>
        Public Overrides Sub DrawLine(ByVal points As IList(Of ScreenPoint), ByVal stroke As OxyColor, ByVal thickness As Double, ByVal dashArray As Double(), ByVal lineJoin As LineJoin, ByVal aliased As Boolean)
            Dim pen = ToPen(stroke, thickness, dashArray, lineJoin)
            If pen IsNot Nothing AndAlso points.Count >= 2 Then _dc.DrawGeometry(Nothing, pen, ToGeometry(points, False))
        End Sub

        Public Overrides Sub DrawPolygon(ByVal points As IList(Of ScreenPoint), ByVal fill As OxyColor, ByVal stroke As OxyColor, ByVal thickness As Double, ByVal dashArray As Double(), ByVal lineJoin As LineJoin, ByVal aliased As Boolean)
            If points.Count >= 2 Then _dc.DrawGeometry(ToBrush(fill), ToPen(stroke, thickness, dashArray, lineJoin), ToGeometry(points, True))
        End Sub

        Private Shared Function Format(ByVal text As String, ByVal fontFamily As String, ByVal fontSize As Double, ByVal fontWeight As Double, ByVal brush As Brush) As FormattedText
            Dim typeface As New Typeface(New FontFamily(If(fontFamily, "Segoe UI")), FontStyles.Normal, System.Windows.FontWeight.FromOpenTypeWeight(Math.Max(1, Math.Min(999, CInt(fontWeight)))), FontStretches.Normal)
            Return New FormattedText(text, CultureInfo.CurrentCulture, FlowDirection.LeftToRight, typeface, If(fontSize > 0, fontSize, 12), If(brush, Brushes.Black), 1.0)
        End Function

        Public Overrides Sub DrawText(ByVal p As ScreenPoint, ByVal text As String, ByVal fill As OxyColor, ByVal fontFamily As String, ByVal fontSize As Double, ByVal fontWeight As Double, ByVal rotate As Double, ByVal halign As HorizontalAlignment, ByVal valign As VerticalAlignment, ByVal maxSize As OxySize?)
            If String.IsNullOrEmpty(text) OrElse Not fill.IsVisible() Then Return
            Dim ft = Format(text, fontFamily, fontSize, fontWeight, ToBrush(fill))
            If maxSize.HasValue Then
                ft.MaxTextWidth = Math.Max(1, maxSize.Value.Width)
                ft.MaxTextHeight = Math.Max(1, maxSize.Value.Height)
            End If
            Dim dx = If(halign = HorizontalAlignment.Center, -ft.Width / 2, If(halign = HorizontalAlignment.Right, -ft.Width, 0))
            Dim dy = If(valign = VerticalAlignment.Middle, -ft.Height / 2, If(valign = VerticalAlignment.Bottom, -ft.Height, 0))
            _dc.PushTransform(New RotateTransform(rotate, p.X, p.Y))
            _dc.DrawText(ft, New Point(p.X + dx, p.Y + dy))
            _dc.Pop()
        End Sub

        Public Overrides Function MeasureText(ByVal text As String, ByVal fontFamily As String, ByVal fontSize As Double, ByVal fontWeight As Double) As OxySize
            If String.IsNullOrEmpty(text) Then Return OxySize.Empty
            Dim ft = Format(text, fontFamily, fontSize, fontWeight, Nothing)
            Return New OxySize(ft.WidthIncludingTrailingWhitespace, ft.Height)
        End Function

        Public Overrides Function SetClip(ByVal clippingRect As OxyRect) As Boolean
            _dc.PushClip(New RectangleGeometry(New Rect(clippingRect.Left, clippingRect.Top, Math.Max(0, clippingRect.Width), Math.Max(0, clippingRect.Height))))
            _clips += 1
            Return True
        End Function

        Public Overrides Sub ResetClip()
            While _clips > 0
                _dc.Pop()
                _clips -= 1
            End While
        End Sub
    End Class

End Namespace
