// Stand-in for iTextSharp 5's XMLWorker (package itextsharp.xmlworker), which is not served here.
// It offers only what PdfReports calls - XMLWorkerHelper.GetInstance().ParseXHtml(writer, doc, reader) -
// and hands the HTML to iTextSharp.LGPLv2.Core's HtmlWorker (iTextSharp 4.1.6's simple HTML parser).
using System;
using System.IO;
using System.Text.RegularExpressions;
using System.util;
using iTextSharp.text;
using iTextSharp.text.html.simpleparser;
using iTextSharp.text.pdf;

namespace iTextSharp.tool.xml
{
    public class XMLWorkerHelper
    {
        private static readonly XMLWorkerHelper instance = new XMLWorkerHelper();

        public static XMLWorkerHelper GetInstance() => instance;

        public void ParseXHtml(PdfWriter writer, Document doc, TextReader reader)
        {
            // Relative <img src> (e.g. 'Imgs/x.png') is read from the working directory, as XMLWorker does.
            var props = new NullValueDictionary<string, object>();
            props["img_baseurl"] = Environment.CurrentDirectory + Path.DirectorySeparatorChar;
            // HtmlWorker looks a cell's colspan up the chain of open tags, so a cell without one in a table
            // nested in a spanning cell takes that cell's colspan and the rows come apart: give each its own.
            var html = Regex.Replace(reader.ReadToEnd(), @"<(td|th)\b(?![^>]*colspan)", "<$1 colspan='1'", RegexOptions.IgnoreCase);
            foreach (IElement element in HtmlWorker.ParseToList(new StringReader(html), new StyleSheet(), props))
                doc.Add(element);
        }
    }
}
