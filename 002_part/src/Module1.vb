' What the server's handlers use beside the code it shares with the client (001_JWGL/src/Module2.vb).
Module Module1
    Public MYSDFZISE As String = ""

    Public Function TYPESDFSIZE(ByVal MY_KIM_CONS_NAME As String) As Integer
        Dim objsdflplilern As String = Application.StartupPath & "\DATA\" & Trim(MY_KIM_CONS_NAME) & ".SDF"
        Dim objlen As Integer = 0
        If IO.File.Exists(objsdflplilern) = True Then
            objlen = Int(FileLen(objsdflplilern) / 1024 / 1024)
        End If
        Return objlen + 20
    End Function
End Module
