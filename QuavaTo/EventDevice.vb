''' <summary>
''' Parses one semicolon-separated event line into id, timestamp, code and description, and exposes
''' them for display with a localized header and a visibility value for the extended event.
''' AddMainElement fills the fields, either through the two-argument constructor or after the empty
''' one. ToString writes the fields back out and appends the extended event when one is set.
''' </summary>
Public Class EventDevice
    Private _id As Long
    Private _date As String = Nothing 'a timestamp includes the rtc data and time
    Private _code As String = Nothing 'code event (AL, SY, ..)
    Private _description As String = Nothing 'event description
    Private _extendedEvent As String = Nothing 'extended event

    Public Property Id As Long
        Get
            Return _id
        End Get
        Set(value As Long)
            _id = value
        End Set
    End Property

    Public ReadOnly Property Header As String
        Get
            Return String.Format("{0} {1} - {2} {3}", Application.InteractionLayer.getResource("981"), _id.ToString(), Application.InteractionLayer.getResource("982"), _code)
        End Get
    End Property

    Public ReadOnly Property [Date] As String
        Get
            Return _date
        End Get
    End Property

    Public Property Code As String
        Get
            Return _code
        End Get
        Set(value As String)
            _code = value
        End Set
    End Property

    Public ReadOnly Property Description As String
        Get
            Return _description
        End Get
    End Property

    Public Property ExtendedEvent As String
        Get
            Return _extendedEvent
        End Get
        Set(value As String)
            _extendedEvent = value
        End Set
    End Property

    Public ReadOnly Property IsExtEveVisible As Windows.Visibility
        Get
            If (String.IsNullOrEmpty(_extendedEvent)) Then Return Windows.Visibility.Collapsed
            Return Windows.Visibility.Visible
        End Get
    End Property

    Sub New()

    End Sub


    Sub New(id As String, eventText As String)
        AddMainElement(id, eventText)
    End Sub

    Public Sub AddMainElement(id As String, eventText As String)
        Try
            Dim list As String() = eventText.Split(";"c)
            ' Splits only at the first comma, so commas inside the description survive;
            ' "d;t;AL,Door, open" gives code "AL" and description "Door, open".
            Dim info As String() = list(2).Split(New Char() {","c}, 2)

            _id = CLng(id)
            _date = [String].Format("{0} {1}", list(0), list(1))
            Me.Code = info(0)
            _description = info(1).Replace(vbTab, String.Empty)
            ' Tabs were deleted rather than turned into spaces, so "a\tb" becomes "ab"; each
            ' remaining whitespace run shrinks to one space.
            _description = System.Text.RegularExpressions.Regex.Replace(_description, "\s+", " ")
            _description = _description.Replace(vbNullChar, String.Empty)

        Catch ex As Exception
            ' Any failure, such as too few fields, no comma or a non-numeric id, resets every
            ' parsed field and keeps the raw text as the description.
            _id = 0
            _date = String.Empty
            _code = String.Empty
            _description = eventText
        End Try
    End Sub

    Public Overrides Function ToString() As String
        ' The output order is id, code, date, description, which differs from the order
        ' AddMainElement reads.
        Dim extEveString As String = If(String.IsNullOrEmpty(_extendedEvent), "", ";" + _extendedEvent)
        Return [String].Format("{0};{1};{2};{3}{4}", Id.ToString(), _code, _date, _description, extEveString)
    End Function
End Class
