/*
 * Converts a byte array holding a document into an HTML string with Telerik's RadDocument format
 * providers. The bytes are first imported as DOCX. If that throws, they are imported as HTML, and
 * the resulting RadDocument is exported with the HTML provider.
 */
using System;
using Telerik.WinForms.Documents.Model;
using Telerik.WinForms.Documents.FormatProviders.OpenXml.Docx;
using Telerik.WinForms.Documents.FormatProviders.Html;

namespace BelriVik
{
    public class R_Telerik
    {
        public static string R_GetHTMLFromByte(byte[] poByte)
        {
            RadDocument doc = null;
            DocxFormatProvider loProviderDocx = new DocxFormatProvider();
            HtmlFormatProvider loProviderHTML = new HtmlFormatProvider();
            string lcHTML = "";

            try
            {
               try
                {
                    doc = loProviderDocx.Import(poByte);
                }
                catch (Exception ex)
                {
                    try
                    {
                        doc = loProviderHTML.Import(poByte);
                    }
                    catch (Exception exe)
                    {
                        // When both imports fail, the DOCX import error is the one rethrown, and
                        // the HTML import error is dropped.
                        throw ex;
                    }
                }
                lcHTML = loProviderHTML.Export(doc);
            }
            catch (Exception ex)
            {
                throw ex;
            }
            finally
            {
                // The finally block only clears local references; nothing here is disposed.
                if (doc != null)
                    doc = null;

                if (loProviderDocx != null)
                    loProviderDocx = null;

                if (loProviderHTML != null)
                    loProviderHTML = null;

            }

            return lcHTML;
        }

    }
}
