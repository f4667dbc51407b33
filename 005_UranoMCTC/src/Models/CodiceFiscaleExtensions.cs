using System.Linq;

namespace UranoMCTC.Models
{
    public static class CodiceFiscaleExtensions
    {
        /// <summary>
        /// Characters 10 and 11 of a 16-character codice fiscale are the day of birth, with 40
        /// added for women. Where a code was made unique by putting letters in place of digits
        /// (L=0 ... V=9), the letters are read back as digits: "4S" is 47.
        /// </summary>
        public static int GiornoNascita(this string codiceFiscale)
        {
            return int.Parse(new string(codiceFiscale.Substring(9, 2).Select(c => char.IsDigit(c) ? c : (char)('0' + "LMNPQRSTUV".IndexOf(char.ToUpperInvariant(c)))).ToArray()));
        }
    }
}
