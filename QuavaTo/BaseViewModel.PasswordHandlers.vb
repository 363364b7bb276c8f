' Handles the replies to password-related requests taken from the request queue by pulling an
' enable value, a user password and an advanced password out of each item's Messages. The read
' handlers store these values on _device. The write handlers compare them with what _device
' already holds. A write handler enqueues a PARAMETER_WRITE or PARAMETER_WRITE_ALL item only when
' the password state checks out; otherwise it shows an error and clears both authentication flags.
' The read handlers always clear IsBusy in Finally, while the write handlers clear it only on
' rejection or exception and leave it set while the write is queued. manageReadStatus pushes a
' status byte to bindings through property-change notifications.
Imports System.ComponentModel
Imports System.Reflection
Imports System.Windows
Imports log4net
Imports Common.Utility
Imports ModbusProtocol

Partial Public Class BaseViewModel
    Implements INotifyPropertyChanged

#Region "Properties"


    ''' <summary>
    ''' DA NON USARE
    ''' </summary>
    Protected _readStatus As Byte?

#End Region

#Region "Methods"


    ''' <summary>
    ''' Gate for a single-menu parameter write: re-reads the device passwords from the reply
    ''' messages and forwards the request as a PARAMETER_WRITE item only if the session's
    ''' authentication still matches them.
    ''' </summary>
    Private Sub manageParameterWriteCheckPasswords(requestQueueItem As QueueItem)
        Dim queueItem As QueueItem = Nothing
        Dim pswAdvVal As String = ""
        Dim pswUserVal As String = ""
        Dim msgStoreValue As Message = Nothing
        Dim readPswParameterAnsw As String = String.Empty

        Try

            If requestQueueItem IsNot Nothing AndAlso requestQueueItem.Messages IsNot Nothing Then

                ' With exactly 3 messages the replies sit at indices 0, 1 and 2; with any other
                ' count they sit at 1, 2 and 3 and the first message is skipped. For example,
                ' Count = 4 gives enable = 1, user = 2 and advanced = 3.
                Dim pswEn = requestQueueItem.Messages(IIf(requestQueueItem.Messages.Count = 3, 0, 1)).AnswerP.Data

                msgStoreValue = Nothing
                msgStoreValue = requestQueueItem.Messages(IIf(requestQueueItem.Messages.Count = 3, 1, 2))

                readPswParameterAnsw = CStr(msgStoreValue.AnswerP.Data)
                Dim param As Parameter
                If msgStoreValue.Tag IsNot Nothing Then
                    param = CType(msgStoreValue.Tag, Parameter)
                    If param.ValoreMax IsNot Nothing Then
                        ' Pads the reply to the digit count of the parameter's maximum so it
                        ' compares equal to the value stored by the read handlers. For example,
                        ' ValoreMax 9999 gives a width of 4, so reply "42" becomes "0042". If Tag
                        ' or ValoreMax is missing, pswUserVal stays "".
                        pswUserVal = readPswParameterAnsw.PadLeft(CLng(param.ValoreMax).ToString.Length, "0")
                    End If
                End If

                msgStoreValue = Nothing

                msgStoreValue = requestQueueItem.Messages(IIf(requestQueueItem.Messages.Count = 3, 2, 3))

                readPswParameterAnsw = CStr(msgStoreValue.AnswerP.Data)

                If msgStoreValue.Tag IsNot Nothing Then
                    param = CType(msgStoreValue.Tag, Parameter)
                    If param.ValoreMax IsNot Nothing Then
                        ' Same padding for the advanced password. With no Messages at all, both
                        ' read values stay "" and the check below compares against "".
                        pswAdvVal = readPswParameterAnsw.PadLeft(CLng(param.ValoreMax).ToString.Length, "0")
                    End If
                End If
            End If

            _log.Info(String.Format("{0}", whoIAm(MethodInfo.GetCurrentMethod())))

            ' Both halves require IsPswAvailable, so with passwords unavailable the write always
            ' passes. Otherwise it is rejected when the user is not authenticated, when the
            ' advanced login is active and the stored advanced password differs from the value
            ' just read, or when the authenticated user's stored password differs. For example, a
            ' stored "0042" against a read "0043" is rejected. Plain And/Or evaluate every
            ' operand; only AndAlso short-circuits.
            If (_device.IsPswAvailable And (Not _device.IsPswUserAuthenticated Or (_device.isPswAdvAuthenticated AndAlso _device.PswAdvValue <> pswAdvVal))) _
            Or (_device.IsPswAvailable And (Not _device.IsPswUserAuthenticated Or (_device.IsPswUserAuthenticated AndAlso _device.PswUserValue <> pswUserVal))) Then
                MessageBox.Show(Application.InteractionLayer.getResource("992"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
                ' Dropping both flags means the next write fails the check until the user
                ' authenticates again.
                _device.isPswAdvAuthenticated = False
                _device.IsPswUserAuthenticated = False
                ' Nothing is queued on this path, so busy must be cleared here or the view would
                ' stay busy.
                IsBusy = False
                Exit Sub
            End If
            ' On success IsBusy is left as it is, because the queued write continues the
            ' operation.
            queueItem = New QueueItem(QueueItem.ITEM_TYPE.PARAMETER_WRITE)

            ' The new item carries the request's parameters and menu code unchanged.
            queueItem.Parameters = requestQueueItem.Parameters
            queueItem.ParameterMenuCode = requestQueueItem.ParameterMenuCode

            _requestQueue.enqueue(queueItem)


        Catch ex As Exception
            ' An exception means no write was queued, so the busy state is released here as well.
            IsBusy = False
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(MethodInfo.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub


    ''' <summary>
    ''' Same gate as manageParameterWriteCheckPasswords, applied to a write of all parameters. It
    ''' forwards only ParametersAll and carries no menu code.
    ''' </summary>
    Private Sub manageParameterWriteAllCheckPasswords(requestQueueItem As QueueItem)
        Dim queueItem As QueueItem = Nothing
        Dim pswAdvVal As String = ""
        Dim pswUserVal As String = ""
        Dim msgStoreValue As Message = Nothing
        Dim readPswParameterAnsw As String = String.Empty

        Try

            If requestQueueItem IsNot Nothing AndAlso requestQueueItem.Messages IsNot Nothing Then

                Dim pswEn = requestQueueItem.Messages(IIf(requestQueueItem.Messages.Count = 3, 0, 1)).AnswerP.Data

                msgStoreValue = Nothing
                msgStoreValue = requestQueueItem.Messages(IIf(requestQueueItem.Messages.Count = 3, 1, 2))

                readPswParameterAnsw = CStr(msgStoreValue.AnswerP.Data)
                Dim param As Parameter
                If msgStoreValue.Tag IsNot Nothing Then
                    param = CType(msgStoreValue.Tag, Parameter)
                    If param.ValoreMax IsNot Nothing Then
                        pswUserVal = readPswParameterAnsw.PadLeft(CLng(param.ValoreMax).ToString.Length, "0")
                    End If
                End If

                msgStoreValue = Nothing

                msgStoreValue = requestQueueItem.Messages(IIf(requestQueueItem.Messages.Count = 3, 2, 3))

                readPswParameterAnsw = CStr(msgStoreValue.AnswerP.Data)

                If msgStoreValue.Tag IsNot Nothing Then
                    param = CType(msgStoreValue.Tag, Parameter)
                    If param.ValoreMax IsNot Nothing Then
                        pswAdvVal = readPswParameterAnsw.PadLeft(CLng(param.ValoreMax).ToString.Length, "0")
                    End If
                End If
            End If

            _log.Info(String.Format("{0}", whoIAm(MethodInfo.GetCurrentMethod())))

            ' Identical rejection rule to the single-write gate: user not authenticated, or a
            ' stored password that no longer matches the padded value read from the device.
            If (_device.IsPswAvailable And (Not _device.IsPswUserAuthenticated Or (_device.isPswAdvAuthenticated AndAlso _device.PswAdvValue <> pswAdvVal))) _
            Or (_device.IsPswAvailable And (Not _device.IsPswUserAuthenticated Or (_device.IsPswUserAuthenticated AndAlso _device.PswUserValue <> pswUserVal))) Then
                MessageBox.Show(Application.InteractionLayer.getResource("992"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
                _device.isPswAdvAuthenticated = False
                _device.IsPswUserAuthenticated = False
                IsBusy = False
                Exit Sub
            End If
            ' As in the single-write gate, IsBusy stays set on this path while the queued item
            ' runs.
            queueItem = New QueueItem(QueueItem.ITEM_TYPE.PARAMETER_WRITE_ALL)

            queueItem.ParametersAll = requestQueueItem.ParametersAll

            _requestQueue.enqueue(queueItem)

        Catch ex As Exception
            IsBusy = False
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(MethodInfo.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

    ''' <summary>
    ''' Copies the enable, user and advanced password replies into _device, then queues a KEEP_ALIVE
    ''' item. Finally clears IsBusy whether or not this succeeds.
    ''' </summary>
    Private Sub manageReadDevicePasswords(requestQueueItem As QueueItem)

        Dim queueItem As QueueItem = Nothing
        Dim msgStoreValue As Message = Nothing

        Dim readPswParameterAnsw As String = String.Empty

        Try

            _log.Info(String.Format("{0}", whoIAm(MethodInfo.GetCurrentMethod())))

            If requestQueueItem IsNot Nothing AndAlso requestQueueItem.Messages IsNot Nothing Then

                ' The enable reply is stored as an integer, so a reply CInt cannot convert ends in
                ' the catch block before the passwords are read.
                _device.PswEnValue = CInt(requestQueueItem.Messages(IIf(requestQueueItem.Messages.Count = 3, 0, 1)).AnswerP.Data)
                msgStoreValue = Nothing
                msgStoreValue = requestQueueItem.Messages(IIf(requestQueueItem.Messages.Count = 3, 1, 2))

                readPswParameterAnsw = CStr(msgStoreValue.AnswerP.Data)

                ' When Tag or ValoreMax is missing, the previously stored user password is kept
                ' rather than cleared.
                If msgStoreValue.Tag IsNot Nothing Then
                    Dim p = CType(msgStoreValue.Tag, Parameter)
                    If p.ValoreMax IsNot Nothing Then
                        _device.PswUserValue = readPswParameterAnsw.PadLeft(CLng(p.ValoreMax).ToString.Length, "0")
                    End If
                End If
                msgStoreValue = Nothing

                msgStoreValue = requestQueueItem.Messages(IIf(requestQueueItem.Messages.Count = 3, 2, 3))

                readPswParameterAnsw = CStr(msgStoreValue.AnswerP.Data)
                If msgStoreValue.Tag IsNot Nothing Then
                    Dim p = CType(msgStoreValue.Tag, Parameter)
                    If p.ValoreMax IsNot Nothing Then
                        ' Stored with the same zero padding the write gates apply, so later
                        ' comparisons line up digit for digit.
                        _device.PswAdvValue = readPswParameterAnsw.PadLeft(CLng(p.ValoreMax).ToString.Length, "0")
                    End If
                End If

            End If

            ' The KEEP_ALIVE item is queued even when Messages is Nothing, carrying the request's
            ' menu code.
            queueItem = New QueueItem(QueueItem.ITEM_TYPE.KEEP_ALIVE)

            queueItem.ParameterMenuCode = requestQueueItem.ParameterMenuCode

            _requestQueue.enqueue(queueItem)

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(MethodInfo.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        Finally
            IsBusy = False
        End Try

    End Sub

    ''' <summary>
    ''' Same extraction into _device as manageReadDevicePasswords, but nothing is enqueued
    ''' afterwards; the flow ends here with IsBusy cleared.
    ''' </summary>
    Private Sub manageReadDevicePasswordsFlashloader(requestQueueItem As QueueItem)
        Dim msgStoreValue As Message = Nothing

        Dim readPswParameterAnsw As String = String.Empty

        Try

            _log.Info(String.Format("{0}", whoIAm(MethodInfo.GetCurrentMethod())))

            If requestQueueItem IsNot Nothing AndAlso requestQueueItem.Messages IsNot Nothing Then

                _device.PswEnValue = CInt(requestQueueItem.Messages(IIf(requestQueueItem.Messages.Count = 3, 0, 1)).AnswerP.Data)

                msgStoreValue = Nothing
                msgStoreValue = requestQueueItem.Messages(IIf(requestQueueItem.Messages.Count = 3, 1, 2))

                readPswParameterAnsw = CStr(msgStoreValue.AnswerP.Data)

                If msgStoreValue.Tag IsNot Nothing Then
                    Dim p = CType(msgStoreValue.Tag, Parameter)
                    If p.ValoreMax IsNot Nothing Then
                        _device.PswUserValue = readPswParameterAnsw.PadLeft(CLng(p.ValoreMax).ToString.Length, "0")
                    End If
                End If
                msgStoreValue = Nothing

                msgStoreValue = requestQueueItem.Messages(IIf(requestQueueItem.Messages.Count = 3, 2, 3))

                readPswParameterAnsw = CStr(msgStoreValue.AnswerP.Data)
                If msgStoreValue.Tag IsNot Nothing Then
                    Dim p = CType(msgStoreValue.Tag, Parameter)
                    If p.ValoreMax IsNot Nothing Then
                        _device.PswAdvValue = readPswParameterAnsw.PadLeft(CLng(p.ValoreMax).ToString.Length, "0")
                    End If
                End If

            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(MethodInfo.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        Finally
            IsBusy = False
        End Try

    End Sub

    ''' <summary>
    ''' Same extraction into _device as manageReadDevicePasswords, again without queuing a follow-up
    ''' item; IsBusy is cleared in Finally.
    ''' </summary>
    Private Sub manageReadDevicePasswordsProject(requestQueueItem As QueueItem)
        Dim msgStoreValue As Message = Nothing

        Dim readPswParameterAnsw As String = String.Empty

        Try

            _log.Info(String.Format("{0}", whoIAm(MethodInfo.GetCurrentMethod())))

            If requestQueueItem IsNot Nothing AndAlso requestQueueItem.Messages IsNot Nothing Then

                _device.PswEnValue = CInt(requestQueueItem.Messages(IIf(requestQueueItem.Messages.Count = 3, 0, 1)).AnswerP.Data)

                msgStoreValue = Nothing
                msgStoreValue = requestQueueItem.Messages(IIf(requestQueueItem.Messages.Count = 3, 1, 2))

                readPswParameterAnsw = CStr(msgStoreValue.AnswerP.Data)

                If msgStoreValue.Tag IsNot Nothing Then
                    Dim p = CType(msgStoreValue.Tag, Parameter)
                    If p.ValoreMax IsNot Nothing Then
                        _device.PswUserValue = readPswParameterAnsw.PadLeft(CLng(p.ValoreMax).ToString.Length, "0")
                    End If
                End If
                msgStoreValue = Nothing

                msgStoreValue = requestQueueItem.Messages(IIf(requestQueueItem.Messages.Count = 3, 2, 3))
                readPswParameterAnsw = CStr(msgStoreValue.AnswerP.Data)
                If msgStoreValue.Tag IsNot Nothing Then
                    Dim p = CType(msgStoreValue.Tag, Parameter)
                    If p.ValoreMax IsNot Nothing Then
                        _device.PswAdvValue = readPswParameterAnsw.PadLeft(CLng(p.ValoreMax).ToString.Length, "0")
                    End If
                End If

            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(MethodInfo.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        Finally
            IsBusy = False
        End Try

    End Sub

    ''' <summary>
    ''' Stores the status byte reported by a queue item and notifies bindings. A Nothing item is
    ''' ignored, and IsBusy is not touched here.
    ''' </summary>
    Private Sub manageReadStatus(queueItem As QueueItem)
        Try

            _log.Info(String.Format("{0}", whoIAm(MethodInfo.GetCurrentMethod())))

            If queueItem IsNot Nothing Then
                ' The assignment comes first, so a value CByte cannot convert throws before any
                ' notification and leaves _readStatus unchanged.
                _readStatus = CByte(queueItem.ReadStatus)
                ' The measures menu is disabled only while the view is the one named "Monitoring";
                ' other views keep its current state.
                If Me.ViewName = "Monitoring" Then
                    IsClickableMenuMeasures = False
                End If

                ' Both notifications are raised so that the status value and its image are re-read
                ' together by the bindings.
                RaisePropertyChanged("ReadStatus")
                RaisePropertyChanged("ReadStatusImage")

            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(MethodInfo.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

#End Region



End Class
