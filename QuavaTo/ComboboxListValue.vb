''' <summary>
''' A value and description pair for a combobox list. The public properties pass through private
''' properties to the manually declared fields.
''' </summary>
Public Class ComboboxListValue

#Region "PROPERTIES"

    ''' <summary>
    ''' value of combobox list 
    ''' </summary>
    ''' <returns></returns>
    Private Property _value As String
        Get
            Return __value
        End Get
        Set(ByVal value As String)
            __value = value
        End Set
    End Property

    ''' <summary>
    ''' description of combobox list
    ''' </summary>
    ''' <returns></returns>
    Private Property _description As String
        Get
            Return __description
        End Get
        Set(ByVal value As String)
            __description = value
        End Set
    End Property

#Region "MANUAL FIELDS DECLARATION"
    Private __value As String
    Private __description As String
#End Region


    ''' <summary>
    ''' value of combobox list 
    ''' </summary>
    ''' <returns></returns>
    Public Property Value As String
        Get
            Return Me._value
        End Get
        Set(ByVal value As String)
            Me._value = value
        End Set
    End Property

    ''' <summary>
    ''' description of combobox list
    ''' </summary>
    ''' <returns></returns>
    Public Property Description As String
        Get
            Return Me._description
        End Get
        Set(ByVal value As String)
            Me._description = value
        End Set
    End Property

#End Region

#Region "CONSTRUCTOR"

    ''' <summary>
    ''' public constructor
    ''' </summary>
    Public Sub New()
        _value = Nothing
        _description = Nothing
    End Sub

    ''' <summary>
    ''' public constructor with two parameters
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="description"></param>
    Public Sub New(ByVal value As String, ByVal description As String)
        ' The fields are cleared first, then set through the public properties.
        _value = Nothing
        _description = Nothing
        Me.Value = value
        Me.Description = description
    End Sub

#End Region

#Region "OVERRIDE METHODS"

    ''' <summary>
    ''' output description of a custom object
    ''' </summary>
    ''' <returns></returns>
    Public Overrides Function ToString() As String
        ' Yields "value=description", for example "3=Alarm". A part that is Nothing renders as
        ' empty, so a default instance gives "=".
        Return String.Format("{0}={1}", Me.Value, Me.Description)
    End Function

#End Region

End Class
