/*
 * Data holder for an operator's account and access details plus a Token string. It has no
 * behaviour, and nullable types mark the values that may be absent.
 */
using System;

namespace UranoMCTC.Models
{
    public class OperatoriToken
    {
        public int IDOperatore { get; set; }
        public string Nome { get; set; }
        public string Tipo { get; set; }

        public string Password { get; set; }
        public int? CodiceEnte { get; set; }
        public DateTime? DataUltimoLogin { get; set; }
        public int? IDAgenti { get; set; }
        public bool NoGestioneRuoli { get; set; }
        public bool NoGestioneTabelle { get; set; }

        public short? FromResize1 { get; set; }

        public string Token { get; set; }

        public string FraseDocAutomatizzato { get; set; }

    }
}
