' Stand-in for the licensing part of SMS_ClassLibrary, a library that is not here: the members that
' SerialKeyForm calls. It issues no key and accepts none, so the licence check stays in force.
Namespace Global.SMS_ClassLibrary

    Public Module MSDAL
        Public m_ValidSerialKey As Boolean

        Public Class SerialKeyClass
            Public Function GetActivationKeyDecrypt(ByVal SerialKey As String) As String
                Return String.Empty
            End Function
        End Class
    End Module

    Public Module STG
        Public Function Enc_Dec_String(ByVal Text As String, ByVal Encrypt As Boolean) As String
            Return String.Empty
        End Function

        Public Function GetVolumeSerial(ByVal Drive As String) As String
            Return String.Empty
        End Function

        Public Function GetProductKeyByVolume(ByVal VolumeSerial As String) As String
            Return String.Empty
        End Function
    End Module
End Namespace
