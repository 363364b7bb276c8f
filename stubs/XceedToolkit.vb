' Stand-in for the Xceed.Wpf.Toolkit package (Extended WPF Toolkit, not served): the controls and
' members the views and view models use, as small controls built on plain WPF ones.
Imports System.Windows.Markup

Namespace Xceed.Wpf.Toolkit

    ''' <summary>Shows its content; while IsBusy, an overlay with BusyContent covers it and blocks input.</summary>
    Public Class BusyIndicator
        Inherits ContentControl

        ''' <summary>
        ''' The overlay appears as soon as IsBusy turns true and shows no progress bar, unlike the
        ''' toolkit's BusyIndicator, which waits DisplayAfter (a tenth of a second by default) and
        ''' shows an indeterminate progress bar.
        ''' </summary>
        Public Shared ReadOnly IsBusyProperty As DependencyProperty = DependencyProperty.Register("IsBusy", GetType(Boolean), GetType(BusyIndicator), New PropertyMetadata(False))
        Public Shared ReadOnly BusyContentProperty As DependencyProperty = DependencyProperty.Register("BusyContent", GetType(Object), GetType(BusyIndicator), New PropertyMetadata("Please wait..."))
        Public Shared ReadOnly BusyContentTemplateProperty As DependencyProperty = DependencyProperty.Register("BusyContentTemplate", GetType(DataTemplate), GetType(BusyIndicator), New PropertyMetadata(Nothing))

        Private Const TemplateXaml As String =
            "<ControlTemplate xmlns='http://schemas.microsoft.com/winfx/2006/xaml/presentation' xmlns:x='http://schemas.microsoft.com/winfx/2006/xaml'>" &
            "<ControlTemplate.Resources><BooleanToVisibilityConverter x:Key='visible'/></ControlTemplate.Resources><Grid>" &
            "<ContentPresenter Content='{TemplateBinding Content}' ContentTemplate='{TemplateBinding ContentTemplate}'/>" &
            "<Border Background='#80FFFFFF' Visibility='{Binding IsBusy, RelativeSource={RelativeSource TemplatedParent}, Converter={StaticResource visible}}'>" &
            "<Border Background='White' BorderBrush='Gray' BorderThickness='1' Padding='16,8' HorizontalAlignment='Center' VerticalAlignment='Center'>" &
            "<ContentPresenter Content='{Binding BusyContent, RelativeSource={RelativeSource TemplatedParent}}' ContentTemplate='{Binding BusyContentTemplate, RelativeSource={RelativeSource TemplatedParent}}'/></Border></Border></Grid></ControlTemplate>"

        Public Sub New()
            ' The template is set as a local value, so a Style that sets Template has no effect on
            ' this stub, unlike the toolkit's control, which takes its template from its default
            ' style.
            Template = CType(XamlReader.Parse(TemplateXaml), ControlTemplate)
        End Sub

        Public Property IsBusy As Boolean
            Get
                Return CBool(GetValue(IsBusyProperty))
            End Get
            Set(ByVal value As Boolean)
                SetValue(IsBusyProperty, value)
            End Set
        End Property

        Public Property BusyContent As Object
            Get
                Return GetValue(BusyContentProperty)
            End Get
            Set(ByVal value As Object)
                SetValue(BusyContentProperty, value)
            End Set
        End Property

        Public Property BusyContentTemplate As DataTemplate
            Get
                Return CType(GetValue(BusyContentTemplateProperty), DataTemplate)
            End Get
            Set(ByVal value As DataTemplate)
                SetValue(BusyContentTemplateProperty, value)
            End Set
        End Property
    End Class

    ''' <summary>Picks a date, as the plain WPF DatePicker does.</summary>
    Public Class DateTimePicker
        Inherits DatePicker

        ''' <summary>The picked date, bound two-way as the toolkit's Value; kept equal to SelectedDate.</summary>
        Public Shared ReadOnly ValueProperty As DependencyProperty = DependencyProperty.Register("Value", GetType(DateTime?), GetType(DateTimePicker),
            New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, Sub(d, e) CType(d, DateTimePicker).SelectedDate = CType(e.NewValue, DateTime?)))

        ''' <summary>
        ''' Only a date can be picked in this stub, unlike the toolkit's DateTimePicker, which also
        ''' edits the time of day.
        ''' </summary>
        Public Sub New()
            AddHandler SelectedDateChanged, Sub(s, e) Value = SelectedDate
        End Sub

        Public Property Value As DateTime?
            Get
                Return CType(GetValue(ValueProperty), DateTime?)
            End Get
            Set(value As DateTime?)
                SetValue(ValueProperty, value)
            End Set
        End Property
    End Class

    ''' <summary>A text box for a whole number (empty for none), kept within Minimum..Maximum; the Up and
    ''' Down keys and the mouse wheel step it by 1.</summary>
    Public Class IntegerUpDown
        Inherits TextBox

        Public Shared ReadOnly ValueProperty As DependencyProperty = DependencyProperty.Register("Value", GetType(Integer?), GetType(IntegerUpDown),
            New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, AddressOf OnValueChanged, AddressOf CoerceToRange))
        Public Shared ReadOnly MinimumProperty As DependencyProperty = DependencyProperty.Register("Minimum", GetType(Integer), GetType(IntegerUpDown),
            New PropertyMetadata(Integer.MinValue, Sub(d, e) d.CoerceValue(ValueProperty)))
        Public Shared ReadOnly MaximumProperty As DependencyProperty = DependencyProperty.Register("Maximum", GetType(Integer), GetType(IntegerUpDown),
            New PropertyMetadata(Integer.MaxValue, Sub(d, e) d.CoerceValue(ValueProperty)))
        Public Shared ReadOnly ValueChangedEvent As RoutedEvent = EventManager.RegisterRoutedEvent("ValueChanged", RoutingStrategy.Bubble,
            GetType(RoutedPropertyChangedEventHandler(Of Object)), GetType(IntegerUpDown))

        Public Property Value As Integer?
            Get
                Return CType(GetValue(ValueProperty), Integer?)
            End Get
            Set(ByVal value As Integer?)
                SetValue(ValueProperty, value)
            End Set
        End Property

        Public Property Minimum As Integer
            Get
                Return CInt(GetValue(MinimumProperty))
            End Get
            Set(ByVal value As Integer)
                SetValue(MinimumProperty, value)
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return CInt(GetValue(MaximumProperty))
            End Get
            Set(ByVal value As Integer)
                SetValue(MaximumProperty, value)
            End Set
        End Property

        Public Custom Event ValueChanged As RoutedPropertyChangedEventHandler(Of Object)
            AddHandler(ByVal value As RoutedPropertyChangedEventHandler(Of Object))
                [AddHandler](ValueChangedEvent, value)
            End AddHandler
            RemoveHandler(ByVal value As RoutedPropertyChangedEventHandler(Of Object))
                [RemoveHandler](ValueChangedEvent, value)
            End RemoveHandler
            RaiseEvent(ByVal sender As Object, ByVal e As RoutedPropertyChangedEventArgs(Of Object))
                [RaiseEvent](e)
            End RaiseEvent
        End Event

        Private Shared Function CoerceToRange(ByVal d As DependencyObject, ByVal value As Object) As Object
            Dim box = CType(d, IntegerUpDown)
            If value Is Nothing Then Return Nothing
            Return Math.Max(box.Minimum, Math.Min(box.Maximum, CInt(value)))
        End Function

        Private Shared Sub OnValueChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
            Dim box = CType(d, IntegerUpDown)
            If box.Parsed() <> CType(e.NewValue, Integer?) Then
                box.Text = If(e.NewValue Is Nothing, "", e.NewValue.ToString())
                box.CaretIndex = box.Text.Length
            End If
            box.RaiseEvent(New RoutedPropertyChangedEventArgs(Of Object)(e.OldValue, e.NewValue, ValueChangedEvent))
        End Sub

        ''' <summary>The number in the text; Nothing when empty or not a number.</summary>
        Private Function Parsed() As Integer?
            Dim n As Integer
            If Integer.TryParse(Text, n) Then Return n
            Return Nothing
        End Function

        Protected Overrides Sub OnTextChanged(ByVal e As TextChangedEventArgs)
            MyBase.OnTextChanged(e)
            If Text.Trim() = "" OrElse Parsed().HasValue Then Value = Parsed()
        End Sub

        Protected Overrides Sub OnLostKeyboardFocus(ByVal e As KeyboardFocusChangedEventArgs)
            Text = If(Value.HasValue, Value.ToString(), "")
            MyBase.OnLostKeyboardFocus(e)
        End Sub

        ''' <summary>
        ''' The step is always 1 in this stub, which has no Increment property, unlike the toolkit's
        ''' IntegerUpDown, where Increment sets the step. Going through Long and clamping keeps a
        ''' step from Integer.MaxValue or Integer.MinValue from overflowing.
        ''' </summary>
        Private Sub StepBy(ByVal delta As Integer)
            Value = CInt(Math.Max(Integer.MinValue, Math.Min(Integer.MaxValue, CLng(If(Value, 0)) + delta)))
        End Sub

        Protected Overrides Sub OnPreviewKeyDown(ByVal e As KeyEventArgs)
            If e.Key = Key.Up OrElse e.Key = Key.Down Then
                StepBy(If(e.Key = Key.Up, 1, -1))
                e.Handled = True
            End If
            MyBase.OnPreviewKeyDown(e)
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseWheelEventArgs)
            If IsKeyboardFocusWithin Then
                StepBy(Math.Sign(e.Delta))
                e.Handled = True
            End If
            MyBase.OnMouseWheel(e)
        End Sub
    End Class

    ''' <summary>A text box that takes text in the shape of Mask ('0' a digit, any other character
    ''' itself) and sets Value to the text once it fits the mask.</summary>
    Public Class MaskedTextBox
        Inherits TextBox

        Public Shared ReadOnly MaskProperty As DependencyProperty = DependencyProperty.Register("Mask", GetType(String), GetType(MaskedTextBox),
            New PropertyMetadata("", Sub(d, e) CType(d, MaskedTextBox).MaxLength = CStr(e.NewValue).Length))
        Public Shared ReadOnly ValueProperty As DependencyProperty = DependencyProperty.Register("Value", GetType(Object), GetType(MaskedTextBox),
            New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, AddressOf OnValueChanged))

        Public Property Mask As String
            Get
                Return CStr(GetValue(MaskProperty))
            End Get
            Set(ByVal value As String)
                SetValue(MaskProperty, value)
            End Set
        End Property

        Public Property Value As Object
            Get
                Return GetValue(ValueProperty)
            End Get
            Set(ByVal value As Object)
                SetValue(ValueProperty, value)
            End Set
        End Property

        Private Shared Sub OnValueChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
            Dim box = CType(d, MaskedTextBox)
            Dim text = If(e.NewValue Is Nothing, "", e.NewValue.ToString())
            If box.Text <> text Then box.Text = text
        End Sub

        ''' <summary>Whether text fits the mask so far (complete = all of it).</summary>
        Private Function Fits(ByVal text As String, ByVal complete As Boolean) As Boolean
            ' Only '0' is a placeholder here; every other mask character, such as 9, L or A, must
            ' be typed as itself. The toolkit's MaskedTextBox follows the MaskedTextProvider rules
            ' of .NET instead and shows prompt characters in the places not yet filled.
            If String.IsNullOrEmpty(Mask) Then Return True
            If text.Length > Mask.Length OrElse (complete AndAlso text.Length <> Mask.Length) Then Return False
            For i = 0 To text.Length - 1
                If If(Mask(i) = "0"c, Not Char.IsDigit(text(i)), text(i) <> Mask(i)) Then Return False
            Next
            Return True
        End Function

        Protected Overrides Sub OnPreviewTextInput(ByVal e As TextCompositionEventArgs)
            ' Typed at the end where the mask has a literal next, a character that does not fit there
            ' gets the literal put before it.
            If SelectionStart = Text.Length AndAlso Text.Length < Mask.Length AndAlso Mask(Text.Length) <> "0"c AndAlso Not Fits(Text & e.Text, False) AndAlso Fits(Text & Mask(Text.Length) & e.Text, False) Then
                Text = Text & Mask(Text.Length) & e.Text
                CaretIndex = Text.Length
                e.Handled = True
                Return
            End If
            If Not Fits(Text.Remove(SelectionStart, SelectionLength).Insert(SelectionStart, e.Text), False) Then e.Handled = True
            MyBase.OnPreviewTextInput(e)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As TextChangedEventArgs)
            MyBase.OnTextChanged(e)
            If Fits(Text, True) AndAlso Not Equals(Value, Text) Then Value = Text
        End Sub
    End Class

    ''' <summary>A drop-down of the named WPF colours (and the selected colour, if not one of them).</summary>
    Public Class ColorPicker
        Inherits ComboBox

        Public Shared ReadOnly SelectedColorProperty As DependencyProperty = DependencyProperty.Register("SelectedColor", GetType(Color?), GetType(ColorPicker),
            New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, AddressOf OnSelectedColorChanged))
        Public Shared ReadOnly SelectedColorChangedEvent As RoutedEvent = EventManager.RegisterRoutedEvent("SelectedColorChanged", RoutingStrategy.Bubble,
            GetType(RoutedPropertyChangedEventHandler(Of Color?)), GetType(ColorPicker))

        Private Const ItemXaml As String =
            "<DataTemplate xmlns='http://schemas.microsoft.com/winfx/2006/xaml/presentation'><Rectangle Width='32' Height='14' Stroke='Gray'>" &
            "<Rectangle.Fill><SolidColorBrush Color='{Binding}'/></Rectangle.Fill></Rectangle></DataTemplate>"

        ''' <summary>
        ''' The list holds the colour values of System.Windows.Media.Colors with duplicates dropped,
        ''' so each of Aqua and Cyan appears only once. The toolkit's ColorPicker instead shows
        ''' AvailableColors, StandardColors and RecentColors palettes and an advanced colour canvas,
        ''' none of which this stub has.
        ''' </summary>
        Private ReadOnly _colors As New System.Collections.ObjectModel.ObservableCollection(Of Color)(
            GetType(Colors).GetProperties().Select(Function(p) CType(p.GetValue(Nothing), Color)).Distinct())

        Public Sub New()
            ItemsSource = _colors
            ItemTemplate = CType(XamlReader.Parse(ItemXaml), DataTemplate)
        End Sub

        Public Property SelectedColor As Color?
            Get
                Return CType(GetValue(SelectedColorProperty), Color?)
            End Get
            Set(ByVal value As Color?)
                SetValue(SelectedColorProperty, value)
            End Set
        End Property

        Public Custom Event SelectedColorChanged As RoutedPropertyChangedEventHandler(Of Color?)
            AddHandler(ByVal value As RoutedPropertyChangedEventHandler(Of Color?))
                [AddHandler](SelectedColorChangedEvent, value)
            End AddHandler
            RemoveHandler(ByVal value As RoutedPropertyChangedEventHandler(Of Color?))
                [RemoveHandler](SelectedColorChangedEvent, value)
            End RemoveHandler
            RaiseEvent(ByVal sender As Object, ByVal e As RoutedPropertyChangedEventArgs(Of Color?))
                [RaiseEvent](e)
            End RaiseEvent
        End Event

        Private Shared Sub OnSelectedColorChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
            Dim picker = CType(d, ColorPicker)
            Dim color = CType(e.NewValue, Color?)
            If color.HasValue AndAlso Not picker._colors.Contains(color.Value) Then picker._colors.Add(color.Value)
            picker.SelectedItem = If(color.HasValue, CObj(color.Value), Nothing)
            picker.RaiseEvent(New RoutedPropertyChangedEventArgs(Of Color?)(CType(e.OldValue, Color?), color, SelectedColorChangedEvent))
        End Sub

        Protected Overrides Sub OnSelectionChanged(ByVal e As SelectionChangedEventArgs)
            MyBase.OnSelectionChanged(e)
            If SelectedItem IsNot Nothing Then SelectedColor = CType(SelectedItem, Color)
        End Sub
    End Class

    ''' <summary>A colour with its name.</summary>
    Public Class ColorItem
        Public Sub New(ByVal color As Color?, ByVal name As String)
            Me.Color = color
            Me.Name = name
        End Sub

        Public Property Color As Color?
        Public Property Name As String
    End Class

    ''' <summary>Message box: Show hands on to System.Windows.MessageBox. The style (FontSize, MinWidth)
    ''' is not applied there, as the system box has no WPF style.</summary>
    Public Class MessageBox
        Inherits Control

        Public Shared Function Show(ByVal messageText As String, ByVal caption As String, ByVal button As MessageBoxButton, ByVal icon As MessageBoxImage, ByVal messageBoxStyle As Style) As MessageBoxResult
            Return Show(messageText, caption, button, icon, MessageBoxResult.None, messageBoxStyle)
        End Function

        Public Shared Function Show(ByVal messageText As String, ByVal caption As String, ByVal button As MessageBoxButton, ByVal icon As MessageBoxImage, ByVal defaultResult As MessageBoxResult, ByVal messageBoxStyle As Style) As MessageBoxResult
            Return System.Windows.MessageBox.Show(messageText, caption, button, icon, defaultResult)
        End Function
    End Class

End Namespace
