' Wraps a sequence of items in a SOAP 1.1 message whose body writes each item with XmlSerializer,
' and reads such messages back through PelviRix.StreamExtendedUtility. The sequence passes through
' GetDatasImpl before it is wrapped.
Imports System.Collections.Generic
Imports System.ServiceModel.Channels
Imports System.Xml

Namespace R_Common
Public Class R_StreamCustomBodyWriter(Of E)
    Inherits BodyWriter
    Private _Datas As IEnumerable(Of E)


    Public Sub New(ByVal poDatas As IEnumerable(Of E))
        ' Passing False marks the body as unbuffered, so the sequence is enumerated only when
        ' OnWriteBodyContents runs as the message is written, not here.
        MyBase.New(False)
        _Datas = poDatas
    End Sub


    Protected Overrides Sub OnWriteBodyContents(ByVal writer As XmlDictionaryWriter)

        Dim loXmlSerializer As New Xml.Serialization.XmlSerializer(GetType(E))

        ' All items become children of one "datas" element, serialized by a single XmlSerializer
        ' built for E; an empty sequence yields an empty "datas" element.
        writer.WriteStartElement("datas")
        For Each lcData As E In _Datas
            loXmlSerializer.Serialize(writer, lcData)
        Next
        writer.WriteEndElement()
    End Sub
End Class
Public Class R_StreamUtility(Of E)

    Public Shared Function WriteToMessage(ByVal poDatas As IEnumerable(Of E), Optional ByVal pcActionMessage As String = "GetDatas") As Message

        Dim lcResultMsg As Message = Message.CreateMessage(MessageVersion.Soap11, pcActionMessage, New R_StreamCustomBodyWriter(Of E)(PelviRix.StreamExtendedUtility(Of E).GetDatasImpl(poDatas)))

        Return lcResultMsg
    End Function


    Public Shared Function ReadFromMessage(ByVal poMessage As Message) As IEnumerable(Of E)
        Return PelviRix.StreamExtendedUtility(Of E).GetAllDatas(poMessage)
    End Function
End Class
End Namespace
