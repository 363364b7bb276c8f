''' <summary>
''' InteractionLayer's look-ups over the lists start-up loads (Model.selectDizionario2, selectParametroEnumeratore,
''' selectMenuParametroCkb), filled here in the shape those functions give: texts keyed by code,
''' enumerators keyed "id_value".
''' </summary>
Public Class InteractionLayerTests

    Private Shared Function enumerator(ParamArray rows() As Object) As System.Collections.Generic.Dictionary(Of String, QuavaTo.MeasureEnumerator)
        Dim list As New System.Collections.Generic.Dictionary(Of String, QuavaTo.MeasureEnumerator)
        For i As Integer = 0 To rows.Length - 1 Step 3
            list.Add(String.Format("{0}_{1}", rows(i), rows(i + 1)), New QuavaTo.MeasureEnumerator(CLng(rows(i)), CLng(rows(i + 1)), CStr(rows(i + 2))))
        Next
        Return list
    End Function

    <Fact>
    Public Sub GetResource_GivesTheTextOfAPresentCodeAndTheCodeOfAMissingOne()
        Dim layer As New QuavaTo.InteractionLayer With {.Resources = New System.Collections.Generic.Dictionary(Of String, String) From {{"954", "Pages"}}}

        Assert.Equal("Pages", layer.getResource("954"))
        Assert.Equal("955", layer.getResource("955"))
    End Sub

    <Fact>
    Public Sub ParameterEnumeratorDescription_IsTheLabelOfThatValue_NothingForAnUnknownValue()
        Dim layer As New QuavaTo.InteractionLayer With {.ParameterEnumerator = enumerator(12, 3, "Manual", 12, 4, "Auto", 13, 3, "Off")}

        Assert.Equal("Manual", layer.getParameterEnumeratorDescription(12, 3))
        Assert.Equal("Off", layer.getParameterEnumeratorDescription(13, 3))
        ' Parameter.vb:658 shows String.Empty when the description is Nothing.
        Assert.Null(layer.getParameterEnumeratorDescription(12, 5))
        Assert.Null(layer.getParameterEnumeratorDescription(Nothing, 3))
    End Sub

    <Fact>
    Public Sub MenuParameterCkbDescriptions_NameTheBitsSetInTheValue()
        ' Bit n is the n-th checkbox (Parameter.vb:1640 reads bit 0 as the last binary digit).
        Dim layer As New QuavaTo.InteractionLayer With {.ParameterCkbEnumerator = enumerator(7, 0, "Pump", 7, 1, "Fan", 7, 2, "Alarm", 8, 0, "Other")}

        Assert.Equal("Pump, Alarm", layer.getMenuParameterCkbDescriptions(7, 5))
        Assert.Equal("Fan", layer.getMenuParameterCkbDescription(7, 1))
        Assert.Equal(String.Empty, layer.getMenuParameterCkbDescriptions(7, 0))
    End Sub

End Class
