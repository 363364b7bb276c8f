' Stand-in for Xceed.Wpf.Toolkit's DecimalUpDown (package not served): the number box ViewParameter uses.
Namespace Xceed.Wpf.Toolkit

    ''' <summary>A text box for a decimal number (empty for none), kept within Minimum..Maximum; the Up
    ''' and Down keys and the mouse wheel step it by Increment. ViewParameter's power-factor editor.</summary>
    Public Class DecimalUpDown
        Inherits TextBox

        ''' <summary>
        ''' No spinner buttons are drawn in this stub, unlike the toolkit's DecimalUpDown; only the
        ''' keys and the wheel step the value.
        ''' </summary>
        Public Shared ReadOnly ValueProperty As DependencyProperty = DependencyProperty.Register("Value", GetType(Decimal?), GetType(DecimalUpDown),
            New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, AddressOf OnValueChanged, AddressOf CoerceToRange))
        Public Shared ReadOnly ValueChangedEvent As RoutedEvent = EventManager.RegisterRoutedEvent("ValueChanged", RoutingStrategy.Bubble,
            GetType(RoutedPropertyChangedEventHandler(Of Object)), GetType(DecimalUpDown))

        ''' <summary>
        ''' Minimum, Maximum and Increment are plain properties in this stub, unlike the toolkit,
        ''' where they are dependency properties, so they cannot be bound or styled here, and
        ''' changing Minimum or Maximum does not re-clamp a Value already set.
        ''' </summary>
        Public Property Minimum As Decimal = Decimal.MinValue
        Public Property Maximum As Decimal = Decimal.MaxValue
        Public Property Increment As Decimal = 1

        Public Property Value As Decimal?
            Get
                Return CType(GetValue(ValueProperty), Decimal?)
            End Get
            Set(ByVal value As Decimal?)
                SetValue(ValueProperty, value)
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
            Dim box = CType(d, DecimalUpDown)
            If value Is Nothing Then Return Nothing
            Return Math.Max(box.Minimum, Math.Min(box.Maximum, CDec(value)))
        End Function

        Private Shared Sub OnValueChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
            Dim box = CType(d, DecimalUpDown)
            If box.Parsed() <> CType(e.NewValue, Decimal?) Then
                box.Text = If(e.NewValue Is Nothing, "", e.NewValue.ToString())
                box.CaretIndex = box.Text.Length
            End If
            box.RaiseEvent(New RoutedPropertyChangedEventArgs(Of Object)(e.OldValue, e.NewValue, ValueChangedEvent))
        End Sub

        ''' <summary>The number in the text; Nothing when empty or not a number.</summary>
        Private Function Parsed() As Decimal?
            Dim n As Decimal
            If Decimal.TryParse(Text, n) Then Return n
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

        Protected Overrides Sub OnPreviewKeyDown(ByVal e As KeyEventArgs)
            If e.Key = Key.Up OrElse e.Key = Key.Down Then
                Value = If(Value, 0D) + If(e.Key = Key.Up, Increment, -Increment)
                e.Handled = True
            End If
            MyBase.OnPreviewKeyDown(e)
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseWheelEventArgs)
            If IsKeyboardFocusWithin Then
                Value = If(Value, 0D) + Math.Sign(e.Delta) * Increment
                e.Handled = True
            End If
            MyBase.OnMouseWheel(e)
        End Sub
    End Class

End Namespace
