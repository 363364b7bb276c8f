''' <summary>Frames written as text in the tests.</summary>
Friend Module Bytes
    ''' <summary>"01 0A" gives {&amp;H01, &amp;H0A}.</summary>
    Function H(s As String) As Byte()
        Return s.Split(" "c).Select(Function(x) Convert.ToByte(x, 16)).ToArray()
    End Function

    ''' <summary>{&amp;H01, &amp;H0A} gives "01 0A".</summary>
    Function X(b As Byte()) As String
        Return BitConverter.ToString(b).Replace("-", " ")
    End Function

    ''' <summary>An ASCII frame: ":" + hex text + CR LF, as bytes.</summary>
    Function A(s As String) As Byte()
        Return Text.Encoding.ASCII.GetBytes(":" & s & vbCrLf)
    End Function
End Module
