/*
 * Streams items of type E lazily out of a WCF message body by deserializing each child of a
 * "datas" wrapper element in turn; both methods are iterators, so no work runs until enumeration.
 */
using System.ServiceModel.Channels;
using System.Collections;
using System.Collections.Generic;
using System.ServiceModel;
using System.Xml;
using System.Xml.Serialization;

namespace PelviRix
{
    public class StreamExtendedUtility<E>
    {
        public static IEnumerable<E> GetDatasImpl(IEnumerable<E> poDatas)
        {
            foreach (E item in poDatas)
            {
                yield return item;
            }
        }

        public static IEnumerable<E> GetAllDatas(Message message)
        {
            XmlReader reader = message.GetReaderAtBodyContents();
            XmlSerializer serializer = new XmlSerializer(typeof(E));
            // Throws unless the body starts with a "datas" element.
            reader.ReadStartElement("datas");
            // MoveToContent skips whitespace so the wrapper's end tag ends the loop.
            while (!reader.EOF && reader.MoveToContent() != XmlNodeType.EndElement)
            {
                E item = (E)serializer.Deserialize(reader);
                yield return item;
            }
            reader.ReadEndElement();
            // Runs only once the caller enumerates to the end.
            message.Close();
        }
    }
}
