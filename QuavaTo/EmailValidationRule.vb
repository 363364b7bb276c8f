' Checks that a WPF-bound value is text whose length lies within MinLen..MaxLen and that it has
' the shape of an e-mail address. The first failing check becomes the error content. The checks
' run in order: conversion, then length, then pattern, so text that is too short gets the length
' message rather than the pattern message.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports System.Windows.Controls


Public Class EmailValidationRule
    Inherits ValidationRule

    Public Property ControlName As String = String.Empty
    Public Property MinLen As Integer = 0
    Public Property MaxLen As Integer = Integer.MaxValue

    Public Overrides Function Validate(value As Object, cultureInfo As CultureInfo) As ValidationResult
        Dim str As String = Nothing
        Dim errString As String = Nothing
        Try
            ' A null value stays Nothing here and is then rejected by the emptiness test below.
            str = value
        Catch ex As Exception
            errString = String.Format("{0} {1}", Application.InteractionLayer.getResource("1077"), ex.Message)
            Return New ValidationResult(False, errString)
        End Try

        Try
            ' _minLen and _maxLen are the backing fields of the MinLen and MaxLen auto-properties,
            ' so with MinLen 5 and MaxLen 50, "a@b" (length 3) fails here.
            If String.IsNullOrEmpty(str) OrElse String.IsNullOrWhiteSpace(str) _
                OrElse (str.Length < _minLen Or str.Length > _maxLen) Then

                ' The resource text is used as a format string, with the two bounds as its
                ' arguments.
                errString = String.Format(Application.InteractionLayer.getResource("1078"), _minLen.ToString(), _maxLen.ToString())
                If Not ControlName = String.Empty Then
                    errString = String.Format("{0} - {1}", ControlName, errString)
                End If
                Return New ValidationResult(False, errString)
            End If
        Catch ex As Exception
            errString = String.Format("{0} {1}", Application.InteractionLayer.getResource("1077"), ex.Message)
            Return New ValidationResult(False, errString)
        End Try

        Try
            ' The match is capped at 250 milliseconds, and the Catch below turns a timeout into a
            ' failed result that carries the exception message.
            If Not Regex.IsMatch(str,
                   "^(?(" & Chr(34) & ")(" & Chr(34) & ".+?(?<!\\)" & Chr(34) & "@)|(([0-9a-z]((\.(?!\.))|[-!#\$%&'\*\+/=\?\^`\{\}\|~\w])*)(?<=[0-9a-z])@))" &
                   "(?(\[)(\[(\d{1,3}\.){3}\d{1,3}\])|(([0-9a-z][-\w]*[0-9a-z]*\.)+[a-z0-9][\-a-z0-9]{0,22}[a-z0-9]))$",
                   RegexOptions.IgnoreCase, TimeSpan.FromMilliseconds(250)) Then
                errString = Application.InteractionLayer.getResource("1079")
                If Not ControlName = String.Empty Then
                    errString = String.Format("{0} - {1}", ControlName, errString)
                End If
                Return New ValidationResult(False, errString)
            End If
        Catch ex As RegexMatchTimeoutException
            errString = String.Format("{0} {1}", Application.InteractionLayer.getResource("1077"), ex.Message)
            Return New ValidationResult(False, errString)
        End Try

        Return New ValidationResult(True, Nothing)
    End Function

End Class
