' Code-behind for a WPF parameter view. On Loaded it creates one ViewModelParameter, makes it the
' DataContext and fills each label and button caption with localized text from
' Application.InteractionLayer.getResource. The other handlers do three things: pass tree-menu
' selections to the view model, keep the Ind/Cap radio buttons in step when DecimalUpDownCos moves
' away from 1 or 0.99, and scroll the parameter grid to the view model's
' LastParameterChangedSelected after layout passes. Only the tree-menu handler depends on Loaded
' having created _viewModel; the others check it first. Exceptions in the other handlers are
' logged through _log, not rethrown.
Option Strict On
Option Explicit On
Option Infer Off

Imports log4net
Imports System.Windows.Interactivity
Imports Common
Imports System.Windows.Controls.Primitives


Public Class ViewParameter

    ''' <summary>
    ''' One logger per declaring type, resolved by reflection. Each catch block writes the message
    ''' and stack trace here, prefixed by Utility.whoIAm.
    ''' </summary>
    Private _log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' Instance of ViewModelParameter
    ''' </summary>
    Private _viewModel As ViewModelParameter

    ''' <summary>
    ''' Last parameter scrolled into view in the grid
    ''' </summary>
    Private _dataItemScrolledTo As Parameter = Nothing


#Region "-- CONSTRUCTOR --"

    ''' <summary>
    ''' Only builds the XAML controls. The view model is created later, in Loaded, so _viewModel
    ''' stays Nothing until the view is first loaded.
    ''' </summary>
    Public Sub New()
        ' Cette méthode d'appel est requise par le Concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
    End Sub

#End Region

    '#############################################################################
    '## Methods to start default screen 
    '#############################################################################
#Region "-- ViewParameter_Loaded --"

    ''' <summary>
    ''' Initialize the view
    ''' </summary>
    Private Sub ViewParameter_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            ' Loaded can fire again when the view is re-added to the visual tree; the existing
            ' view model is kept then, along with its state.
            If _viewModel Is Nothing Then
                _viewModel = New ViewModelParameter()
            End If
            Me.DataContext = _viewModel

            ' Captions are looked up by numeric string keys. The same key is reused for matching
            ' controls across the edit panels, e.g. 20051 for every LabelTitleEditParam* and 192
            ' for every ButtonOK*, so changing the text of one key changes all of them.
            LabelDevice.Content = Application.InteractionLayer.getResource("159")
            ButtonImport.Content = Application.InteractionLayer.getResource("453")
            ButtonSave.Content = Application.InteractionLayer.getResource("452")
            ButtonSend.Content = Application.InteractionLayer.getResource("451")
            ButtonSendAll.Content = Application.InteractionLayer.getResource("1018")
            ButtonCompare.Content = Application.InteractionLayer.getResource("20000")
            ButtonSaveToPrint.Content = Application.InteractionLayer.getResource("20037")
            ButtonResetToDefault.Content = Application.InteractionLayer.getResource("20033")
            ButtonSetToMax.Content = Application.InteractionLayer.getResource("20110")
            ButtonSetToMaxSingle.Content = Application.InteractionLayer.getResource("20111")

            BusyIndicator.BusyContent = Application.InteractionLayer.getResource("189")

            LabelTitleEditParamNum.Content = Application.InteractionLayer.getResource("20051")
            ButtonPreviousValueNum.Content = Application.InteractionLayer.getResource("984")
            ButtonCancelNum.Content = Application.InteractionLayer.getResource("191")
            ButtonOKNum.Content = Application.InteractionLayer.getResource("192")

            LabelTitleEditParamNumExt.Content = Application.InteractionLayer.getResource("20051")
            ButtonPreviousValueNumExt.Content = Application.InteractionLayer.getResource("984")
            ButtonCancelNumExt.Content = Application.InteractionLayer.getResource("191")
            ButtonOKNumExt.Content = Application.InteractionLayer.getResource("192")

            LabelTitleEditParamEnum.Content = Application.InteractionLayer.getResource("20051")
            ButtonPreviousValueEnum.Content = Application.InteractionLayer.getResource("984")
            ButtonCancelEnum.Content = Application.InteractionLayer.getResource("191")
            ButtonOKEnum.Content = Application.InteractionLayer.getResource("192")
            ButtonDefaultEnum.Content = Application.InteractionLayer.getResource("983")

            LabelTitleEditParamIp.Content = Application.InteractionLayer.getResource("20051")
            ButtonPreviousValueIp.Content = Application.InteractionLayer.getResource("984")
            ButtonCancelIp.Content = Application.InteractionLayer.getResource("191")
            ButtonOKIp.Content = Application.InteractionLayer.getResource("192")
            ButtonDefaultIp.Content = Application.InteractionLayer.getResource("983")

            LabelTitleEditParamStr.Content = Application.InteractionLayer.getResource("20051")
            ButtonPreviousValueStr.Content = Application.InteractionLayer.getResource("984")
            ButtonDefaultStr.Content = Application.InteractionLayer.getResource("983")
            ButtonCancelStr.Content = Application.InteractionLayer.getResource("191")
            ButtonOKStr.Content = Application.InteractionLayer.getResource("192")

            LabelTitleEditParamCkb.Content = Application.InteractionLayer.getResource("20051")
            ButtonCancelCkb.Content = Application.InteractionLayer.getResource("191")
            ButtonOKCkb.Content = Application.InteractionLayer.getResource("192")

            LabelTitleEditParamCos.Content = Application.InteractionLayer.getResource("20051")
            ButtonPreviousValueCos.Content = Application.InteractionLayer.getResource("984")
            ButtonCancelCos.Content = Application.InteractionLayer.getResource("191")
            ButtonOKCos.Content = Application.InteractionLayer.getResource("192")
            ButtonDefaultCos.Content = Application.InteractionLayer.getResource("983")
            RadioButtonInd.Content = Application.InteractionLayer.getResource("985")
            RadioButtonCap.Content = Application.InteractionLayer.getResource("986")
        Catch ex As Exception
            ' If one lookup throws, the captions after it stay unset, but DataContext has already
            ' been assigned.
            _log.Error($"{Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub


#End Region

#Region "-- TreeViewMenu --"

    ''' <summary>
    ''' Event triggered when the selection change in the Menu TreeView.
    ''' It hands the chosen menu to the ViewModel, which shows or reads its parameters
    ''' </summary>
    Private Sub TreeViewMenu_SelectedItemChanged(sender As Object, e As RoutedPropertyChangedEventArgs(Of Object))
        If e.NewValue IsNot Nothing Then
            ' A cleared selection (Nothing) leaves the menu and the flag unchanged.
            _viewModel.MenuSelected = CType(e.NewValue, MenuParameter)
            ' The flag is set only after MenuSelected is assigned. CType needs each tree item to
            ' be a MenuParameter, and _viewModel must already exist from Loaded, because this
            ' handler neither checks for Nothing nor catches exceptions.
            _viewModel.IsMenuParametersSelected = True
        End If

    End Sub
#End Region


    Private Sub DecimalUpDownCos_ValueChanged(sender As Object, e As RoutedPropertyChangedEventArgs(Of Object)) Handles DecimalUpDownCos.ValueChanged
        Try


            If _viewModel IsNot Nothing AndAlso _viewModel.ParameterSelected IsNot Nothing Then
                ' CDbl turns a Nothing OldValue into 0, which matches neither branch. Example:
                ' stepping down from 1 to 0.99 checks Cap and unchecks Ind, unless the parameter
                ' is capacitive and Cap is already checked. In the branch below, any change whose
                ' old value is 0.99 (e.g. up to 1) checks Ind, unless the parameter is inductive
                ' and Ind is already checked.
                If (Not _viewModel.ParameterSelected.IsCapacitive Or RadioButtonCap.IsChecked = Not True) AndAlso (CDbl(e.OldValue) = 1) Then
                    RadioButtonInd.IsChecked = False
                    RadioButtonCap.IsChecked = True

                ElseIf (Not _viewModel.ParameterSelected.IsInductive Or RadioButtonInd.IsChecked = Not True) AndAlso (CDbl(e.OldValue) = 0.99) Then
                    ' Both radio buttons are always set together, so exactly one of them ends up
                    ' checked.
                    RadioButtonInd.IsChecked = True
                    RadioButtonCap.IsChecked = False
                End If
            End If
        Catch ex As Exception
            ' A failed conversion of OldValue lands here and leaves the radio buttons as they
            ' were.
            _log.Error($"{Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub


#Region "-- DataGridParameters_LayoutUpdated --"
    Private Sub DataGridParameters_LayoutUpdated(sender As Object, e As EventArgs) Handles DataGridParameters.LayoutUpdated
        Try
            ' LayoutUpdated fires after every layout pass, including passes caused by
            ' ScrollIntoView itself, so the work below must be guarded.
            If _viewModel IsNot Nothing AndAlso _viewModel.LastParameterChangedSelected IsNot Nothing Then

                ' Scrolls only when the target differs from the last item scrolled to, or when the
                ' view model asks to repeat it via IsSameLastParameterChanged. Without this test,
                ' every layout pass would scroll again and pull the grid back each time the user
                ' scrolled away.
                If _viewModel.IsSameLastParameterChanged OrElse Not _dataItemScrolledTo Is _viewModel.LastParameterChangedSelected Then
                    _dataItemScrolledTo = _viewModel.LastParameterChangedSelected
                    DataGridParameters.ScrollIntoView(_viewModel.LastParameterChangedSelected)
                    ' Clearing the flag makes a repeat request for the same parameter scroll just
                    ' once.
                    _viewModel.IsSameLastParameterChanged = False
                End If

            End If

        Catch ex As Exception
            ' The remembered item is kept, so the next layout pass retries only if the target
            ' changes or the flag is still set.
            _log.Error($"{Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub
#End Region
End Class
