' Stand-in for the Windows COM class MSXML2.DOMDocument60 (MSXML 6), which this machine lacks.
' It holds only what UA.vb's tob64 and decodeBase64 call: createElement, and a node whose
' DataType "bin.base64" converts nodeTypedValue (the bytes) and Text (their base64) both ways.
Namespace MSXML2

    Public Class DOMDocument60

        Public Function createElement(ByVal tagName As String) As IXMLDOMElement
            Return New IXMLDOMElement
        End Function

    End Class

    Public Class IXMLDOMElement

        Public DataType As String = ""
        Public Text As String = ""

        Public Property nodeTypedValue() As Object
            Get
                If DataType = "bin.base64" Then
                    Return Convert.FromBase64String(Text)
                End If
                Return Text
            End Get
            Set(ByVal value As Object)
                If DataType = "bin.base64" Then
                    Text = Convert.ToBase64String(CType(value, Byte()))
                Else
                    Text = CStr(value)
                End If
            End Set
        End Property

    End Class

End Namespace
