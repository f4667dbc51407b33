// Part of the INFOWS stand-in: the small one-page PDF report the owner services return when asked for one.
using System.Collections.Generic;
using System.Text;

namespace InfoWs
{
    static class Pdf
    {
        public static byte[] Visura(string targa, string tipo, string modello)
        {
            string testo = $"BT /F1 14 Tf 50 780 Td (Visura targa {targa}) Tj 0 -24 Td ({tipo} {modello}) Tj ET";
            var oggetti = new[]
            {
                "<< /Type /Catalog /Pages 2 0 R >>",
                "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
                "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Contents 4 0 R /Resources << /Font << /F1 5 0 R >> >> >>",
                $"<< /Length {testo.Length} >>\nstream\n{testo}\nendstream",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>",
            };
            var pdf = new StringBuilder("%PDF-1.4\n");
            var posizioni = new List<int>();
            for (int i = 0; i < oggetti.Length; i++)
            {
                posizioni.Add(pdf.Length);
                pdf.Append($"{i + 1} 0 obj\n{oggetti[i]}\nendobj\n");
            }
            int xref = pdf.Length;
            pdf.Append($"xref\n0 {oggetti.Length + 1}\n0000000000 65535 f \n");
            foreach (int p in posizioni)
                pdf.Append(p.ToString("D10") + " 00000 n \n");
            pdf.Append($"trailer\n<< /Size {oggetti.Length + 1} /Root 1 0 R >>\nstartxref\n{xref}\n%%EOF\n");
            return Encoding.ASCII.GetBytes(pdf.ToString());
        }
    }
}
