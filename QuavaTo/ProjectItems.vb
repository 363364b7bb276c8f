' Works out the order in which the parts of a project are transferred: logo, then analog sensors,
' then thermal protections, then info page. Parts whose names are missing from the given
' collection are skipped. getFirstRead and getFirstWrite choose where a sequence starts.
' getNextItem moves from the current item to the next part that is present, staying in the same
' direction (reads lead to reads, writes to writes), and returns UNKNOWN when nothing follows.
' getFileName maps each item, read or write alike, to a fixed file inside the project folder.
Imports System.Collections.ObjectModel

Public Class ProjectItems
    ''' <summary>
    ''' Names of the parts included in the project. They are compared against the ToString text of
    ''' ViewModelProject.PROJECT_ITEM values, so the entries must match those names exactly.
    ''' </summary>
    Private _items As Collection(Of String)

    Public Sub New(items As Collection(Of String))
        Me._items = items
    End Sub

    ''' <summary>
    ''' Returns the read item for the highest-priority part present. For example, with items
    ''' {"INFO_PAGE", "ANALOG_SENSORS"} the result is SENS_READ whatever order the collection holds
    ''' them in, because the ElseIf chain fixes the priority.
    ''' </summary>
    Public Function getFirstRead() As QueueItem.ITEM_TYPE
        Dim retVal As QueueItem.ITEM_TYPE = QueueItem.ITEM_TYPE.UNKNOWN

        Try
            ' The order of these tests sets the transfer order and must stay the same as the order
            ' used in getNextItem; otherwise parts could be skipped or repeated.
            If _items.Contains(ViewModelProject.PROJECT_ITEM.LOGO.ToString) Then
                retVal = QueueItem.ITEM_TYPE.LOGO_READ
            ElseIf _items.Contains(ViewModelProject.PROJECT_ITEM.ANALOG_SENSORS.ToString) Then
                retVal = QueueItem.ITEM_TYPE.SENS_READ
            ElseIf _items.Contains(ViewModelProject.PROJECT_ITEM.THERM_PROTECTIONS.ToString) Then
                retVal = QueueItem.ITEM_TYPE.THERM_PROT_READ
            ElseIf _items.Contains(ViewModelProject.PROJECT_ITEM.INFO_PAGE.ToString) Then
                retVal = QueueItem.ITEM_TYPE.INFO_TEXT_READ
            Else
                ' No known part is present, so the sequence is empty and callers get UNKNOWN
                ' straight away.
                retVal = QueueItem.ITEM_TYPE.UNKNOWN
            End If
        Catch ex As Exception
            ' Any failure, such as a collection that was never set, is reported as an empty
            ' sequence rather than thrown.
            retVal = QueueItem.ITEM_TYPE.UNKNOWN
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Write counterpart of getFirstRead: the same priority order, but it returns the matching
    ''' *_WRITE item.
    ''' </summary>
    Public Function getFirstWrite() As QueueItem.ITEM_TYPE
        Dim retVal As QueueItem.ITEM_TYPE = QueueItem.ITEM_TYPE.UNKNOWN

        Try
            If _items.Contains(ViewModelProject.PROJECT_ITEM.LOGO.ToString) Then
                retVal = QueueItem.ITEM_TYPE.LOGO_WRITE
            ElseIf _items.Contains(ViewModelProject.PROJECT_ITEM.ANALOG_SENSORS.ToString) Then
                retVal = QueueItem.ITEM_TYPE.SENS_WRITE
            ElseIf _items.Contains(ViewModelProject.PROJECT_ITEM.THERM_PROTECTIONS.ToString) Then
                retVal = QueueItem.ITEM_TYPE.THERM_PROT_WRITE
            ElseIf _items.Contains(ViewModelProject.PROJECT_ITEM.INFO_PAGE.ToString) Then
                retVal = QueueItem.ITEM_TYPE.INFO_TEXT_WRITE
            Else
                retVal = QueueItem.ITEM_TYPE.UNKNOWN
            End If
        Catch ex As Exception
            retVal = QueueItem.ITEM_TYPE.UNKNOWN
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Returns the next present part after currentItem, in the same direction. For items {"LOGO",
    ''' "INFO_PAGE"}: LOGO_READ leads to INFO_TEXT_READ, which leads to UNKNOWN, so the caller stops
    ''' after two transfers.
    ''' </summary>
    Public Function getNextItem(currentItem As QueueItem.ITEM_TYPE) As QueueItem.ITEM_TYPE
        Dim retVal As QueueItem.ITEM_TYPE = QueueItem.ITEM_TYPE.UNKNOWN

        Try
            ' There is no Case Else, so any value not listed here, UNKNOWN included, leaves retVal
            ' as UNKNOWN.
            Select Case currentItem
                Case QueueItem.ITEM_TYPE.LOGO_READ
                    ' After the logo, only the parts later in the chain are checked, so each part
                    ' comes up at most once in a sequence.
                    If _items.Contains(ViewModelProject.PROJECT_ITEM.ANALOG_SENSORS.ToString) Then
                        retVal = QueueItem.ITEM_TYPE.SENS_READ
                    ElseIf _items.Contains(ViewModelProject.PROJECT_ITEM.THERM_PROTECTIONS.ToString) Then
                        retVal = QueueItem.ITEM_TYPE.THERM_PROT_READ
                    ElseIf _items.Contains(ViewModelProject.PROJECT_ITEM.INFO_PAGE.ToString) Then
                        retVal = QueueItem.ITEM_TYPE.INFO_TEXT_READ
                    Else
                        retVal = QueueItem.ITEM_TYPE.UNKNOWN
                    End If
                Case QueueItem.ITEM_TYPE.LOGO_WRITE
                    If _items.Contains(ViewModelProject.PROJECT_ITEM.ANALOG_SENSORS.ToString) Then
                        retVal = QueueItem.ITEM_TYPE.SENS_WRITE
                    ElseIf _items.Contains(ViewModelProject.PROJECT_ITEM.THERM_PROTECTIONS.ToString) Then
                        retVal = QueueItem.ITEM_TYPE.THERM_PROT_WRITE
                    ElseIf _items.Contains(ViewModelProject.PROJECT_ITEM.INFO_PAGE.ToString) Then
                        retVal = QueueItem.ITEM_TYPE.INFO_TEXT_WRITE
                    Else
                        retVal = QueueItem.ITEM_TYPE.UNKNOWN
                    End If
                Case QueueItem.ITEM_TYPE.SENS_READ
                    If _items.Contains(ViewModelProject.PROJECT_ITEM.THERM_PROTECTIONS.ToString) Then
                        retVal = QueueItem.ITEM_TYPE.THERM_PROT_READ
                    ElseIf _items.Contains(ViewModelProject.PROJECT_ITEM.INFO_PAGE.ToString) Then
                        retVal = QueueItem.ITEM_TYPE.INFO_TEXT_READ
                    Else
                        retVal = QueueItem.ITEM_TYPE.UNKNOWN
                    End If
                Case QueueItem.ITEM_TYPE.SENS_WRITE
                    If _items.Contains(ViewModelProject.PROJECT_ITEM.THERM_PROTECTIONS.ToString) Then
                        retVal = QueueItem.ITEM_TYPE.THERM_PROT_WRITE
                    ElseIf _items.Contains(ViewModelProject.PROJECT_ITEM.INFO_PAGE.ToString) Then
                        retVal = QueueItem.ITEM_TYPE.INFO_TEXT_WRITE
                    Else
                        retVal = QueueItem.ITEM_TYPE.UNKNOWN
                    End If
                Case QueueItem.ITEM_TYPE.THERM_PROT_READ
                    If _items.Contains(ViewModelProject.PROJECT_ITEM.INFO_PAGE.ToString) Then
                        retVal = QueueItem.ITEM_TYPE.INFO_TEXT_READ
                    Else
                        retVal = QueueItem.ITEM_TYPE.UNKNOWN
                    End If
                Case QueueItem.ITEM_TYPE.THERM_PROT_WRITE
                    If _items.Contains(ViewModelProject.PROJECT_ITEM.INFO_PAGE.ToString) Then
                        retVal = QueueItem.ITEM_TYPE.INFO_TEXT_WRITE
                    Else
                        retVal = QueueItem.ITEM_TYPE.UNKNOWN
                    End If
                ' The info page is the last part in the chain, so nothing follows it in either
                ' direction.
                Case QueueItem.ITEM_TYPE.INFO_TEXT_READ
                    retVal = QueueItem.ITEM_TYPE.UNKNOWN
                Case QueueItem.ITEM_TYPE.INFO_TEXT_WRITE
                    retVal = QueueItem.ITEM_TYPE.UNKNOWN

            End Select
        Catch ex As Exception
            retVal = QueueItem.ITEM_TYPE.UNKNOWN
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Read and write items for the same part share one file, so data read from the device can
    ''' later be written back from the same path.
    ''' </summary>
    Public Function getFileName(projectFolder As String, currentItem As QueueItem.ITEM_TYPE) As String
        Select Case currentItem
            Case QueueItem.ITEM_TYPE.LOGO_READ, QueueItem.ITEM_TYPE.LOGO_WRITE
                Return IO.Path.Combine(projectFolder, "Logo.bmp")
            Case QueueItem.ITEM_TYPE.SENS_READ, QueueItem.ITEM_TYPE.SENS_WRITE
                Return IO.Path.Combine(projectFolder, "Sensors.sns")
            Case QueueItem.ITEM_TYPE.THERM_PROT_READ, QueueItem.ITEM_TYPE.THERM_PROT_WRITE
                Return IO.Path.Combine(projectFolder, "Protections.pro")
            Case QueueItem.ITEM_TYPE.INFO_TEXT_READ, QueueItem.ITEM_TYPE.INFO_TEXT_WRITE
                Return IO.Path.Combine(projectFolder, "Infopage.ipg")
            ' UNKNOWN or any unlisted item produces an empty string rather than a path, which
            ' callers need to check for.
            Case Else
                Return String.Empty
        End Select
    End Function
End Class
