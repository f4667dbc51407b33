/*
 * Looks up the records for one plate and merges them into a single InfoVisura. Each call reads the
 * plate, the vehicle type and the credentials from a DatiRichiestaVisura and uses the type to pick
 * one owner-lookup class. RichiestaVisureMCTC copies that owner result, adds a lessee lookup and
 * then licence lookups for owner and lessee. RichiestaPDFVisureMCTC copies only the owner result
 * plus its PDF_Base64 value. A lookup that reports an error code is returned as data in
 * CodiceErrore and DescrizioneErrore. Exceptions are logged and rethrown. The class holds no
 * state, so calls can be made in any order.
 */
using UranoMCTC.Models;
using System;

namespace UranoMCTC
{
    /// <summary>
    /// Declares no fields, so one instance can serve any number of calls. Every lookup object is
    /// created fresh inside the method that uses it and is dropped when that method returns.
    /// </summary>
    public class Visure
    {
        /// <summary>
        /// Builds a full record for a plate in three stages. First it runs a type-specific owner
        /// lookup. If that lookup reports no error, it then runs a lessee lookup of the matching
        /// type. Finally, after the switch, it runs a licence lookup for the owner and one for the
        /// lessee when their surnames are set. That is at most four lookups per call, all sharing
        /// the caller's username and password.
        /// </summary>
        public InfoVisura RichiestaVisureMCTC(DatiRichiestaVisura datiRichiesta)
        {
            // The try wraps everything, including reading the request and constructing each
            // lookup. Any exception, such as a null datiRichiesta, therefore reaches the logging
            // catch at the end.
            try
            {
                // The four request values are read once here. The same username and password are
                // passed to every lookup constructor and to both DatiPatente requests below, so
                // one credential pair must be valid for all of them.
                string username = datiRichiesta.Username;
                string password = datiRichiesta.Password;
                string targa = datiRichiesta.Targa;
                string tipoVeicolo = datiRichiesta.TipoVeicolo;
                // Created before the switch so every path returns a non-null object. An owner
                // error only fills its two error fields, and any other field keeps whatever
                // default InfoVisura gives it.
                InfoVisura infoVisura = new InfoVisura();
                // C# string switch compares exact, case-sensitive text. "RIMORCHIO" selects the
                // trailer branch, but "Rimorchio", a trailing space or a null value all land in
                // default and use the generic DatiComproprietario and DatiLocatario lookups.
                switch (tipoVeicolo)
                {
                    // Trailer branch. It is the only branch whose lessee step logs a lessee error;
                    // the other branches use a combined test that copies the lessee only on
                    // success.
                    case "RIMORCHIO":
                        // The lookup result is read straight after construction, so the object
                        // carries the outcome of the query. The last argument is false here;
                        // RichiestaPDFVisureMCTC passes true to the same class and is the only
                        // method that reads PDF_Base64.
                        DatiComproprietarioRimorchio rimorchio = new DatiComproprietarioRimorchio(targa, username, password, false);
                        // Any value other than the empty string counts as an error, including
                        // null, because null != "" is true in C#. The owner data is then not
                        // copied and the lessee lookup is skipped.
                        if (rimorchio.CodiceErrore != "")
                        {
                            // Error code and description are handed to the caller as data instead
                            // of an exception. The caller must check CodiceErrore on the returned
                            // object to tell a failed query from a successful one.
                            infoVisura.CodiceErrore = rimorchio.CodiceErrore;
                            infoVisura.DescrizioneErrore = rimorchio.DescrizioneErrore;
                            Serilog.Log.Information($"{rimorchio.CodiceErrore}: {rimorchio.DescrizioneErrore}");
                            // This break leaves the whole switch, not just the if. Control still
                            // reaches the licence step after the switch, which tests Cognome; it
                            // was not assigned on this path.
                            break;
                        }
                        // Owner identity, birth and residence fields are copied one to one under
                        // the same names. Birth and residence each carry Italian-style place codes
                        // and a separate foreign-locality field, copied as they are without any
                        // checks.
                        infoVisura.Cognome = rimorchio.Cognome;
                        infoVisura.Nome = rimorchio.Nome;
                        infoVisura.Sesso = rimorchio.Sesso;
                        infoVisura.DataNascita = rimorchio.DataNascita;
                        infoVisura.ComuneNascita = rimorchio.ComuneNascita;
                        infoVisura.ProvinciaNascita = rimorchio.ProvinciaNascita;
                        infoVisura.StatoNascita = rimorchio.StatoNascita;
                        infoVisura.CAPNascita = rimorchio.CAPNascita;
                        infoVisura.CodiceCatastaleNascita = rimorchio.CodiceCatastaleNascita;
                        infoVisura.LocalitaEsteraNascita = rimorchio.LocalitaEsteraNascita;
                        infoVisura.CodISTATNascita = rimorchio.CodISTATNascita;
                        infoVisura.CodiceFiscale = rimorchio.CodiceFiscale;
                        infoVisura.ComuneResidenza = rimorchio.ComuneResidenza;
                        infoVisura.ProvinciaResidenza = rimorchio.ProvinciaResidenza;
                        infoVisura.StatoResidenza = rimorchio.StatoResidenza;
                        infoVisura.CapResidenza = rimorchio.CapResidenza;
                        infoVisura.CodiceCatastaleResidenza = rimorchio.CodiceCatastaleResidenza;
                        infoVisura.LocalitaEsteraResidenza = rimorchio.LocalitaEsteraResidenza;
                        infoVisura.CodISTATResidenza = rimorchio.CodISTATResidenza;
                        infoVisura.IndirizzoResidenza = rimorchio.IndirizzoResidenza;
                        // Make and model come from the owner lookup rather than from a separate
                        // vehicle query, so they are present only when the owner lookup succeeded.
                        infoVisura.Marca = rimorchio.Marca;
                        infoVisura.Modello = rimorchio.Modello;
                        // Second, independent query for the same plate with the same credentials.
                        // It is reached only after an owner lookup with no error code, so a failed
                        // owner query never triggers a lessee query.
                        DatiLocatarioRimorchio locatarioRimorchio = new DatiLocatarioRimorchio(targa, username, password);
                        // A lessee error is logged but not copied into CodiceErrore. The caller
                        // then sees a successful result with empty lessee fields, and the owner
                        // data stays intact.
                        if (locatarioRimorchio.CodiceErrore != "")
                        {
                            // The "Locatario - " prefix separates lessee failures from owner
                            // failures in the log, since both use the same code: description
                            // format.
                            Serilog.Log.Information($"Locatario - {locatarioRimorchio.CodiceErrore}: {locatarioRimorchio.DescrizioneErrore}");
                        }
                        else if (locatarioRimorchio.Cognome != "")
                        {
                            // Reached only when the lessee lookup reported no error and returned a
                            // non-empty surname. A plate with no lessee therefore leaves every
                            // Locatario field at its InfoVisura default. The copied field set
                            // mirrors the owner copy, minus make and model.
                            infoVisura.CognomeLocatario = locatarioRimorchio.Cognome;
                            infoVisura.NomeLocatario = locatarioRimorchio.Nome;
                            infoVisura.SessoLocatario = locatarioRimorchio.Sesso;
                            infoVisura.DataNascitaLocatario = locatarioRimorchio.DataNascita;
                            infoVisura.ComuneNascitaLocatario = locatarioRimorchio.ComuneNascita;
                            infoVisura.ProvinciaNascitaLocatario = locatarioRimorchio.ProvinciaNascita;
                            infoVisura.StatoNascitaLocatario = locatarioRimorchio.StatoNascita;
                            infoVisura.CAPNascitaLocatario = locatarioRimorchio.CAPNascita;
                            infoVisura.CodiceCatastaleNascitaLocatario = locatarioRimorchio.CodiceCatastaleNascita;
                            infoVisura.LocalitaEsteraNascitaLocatario = locatarioRimorchio.LocalitaEsteraNascita;
                            infoVisura.CodISTATNascitaLocatario = locatarioRimorchio.CodISTATNascita;
                            infoVisura.CodiceFiscaleLocatario = locatarioRimorchio.CodiceFiscale;
                            infoVisura.ComuneResidenzaLocatario = locatarioRimorchio.ComuneResidenza;
                            infoVisura.ProvinciaResidenzaLocatario = locatarioRimorchio.ProvinciaResidenza;
                            infoVisura.StatoResidenzaLocatario = locatarioRimorchio.StatoResidenza;
                            infoVisura.CapResidenzaLocatario = locatarioRimorchio.CapResidenza;
                            infoVisura.CodiceCatastaleResidenzaLocatario = locatarioRimorchio.CodiceCatastaleResidenza;
                            infoVisura.LocalitaEsteraResidenzaLocatario = locatarioRimorchio.LocalitaEsteraResidenza;
                            infoVisura.CodISTATResidenzaLocatario = locatarioRimorchio.CodISTATResidenza;
                            infoVisura.IndirizzoResidenzaLocatario = locatarioRimorchio.IndirizzoResidenza;
                        }
                        // Ends the trailer branch; the licence lookups after the switch still run
                        // for this branch.
                        break;
                    // Moped branch. It follows the same owner-then-lessee pattern with the
                    // moped-specific lookup classes.
                    case "CICLOMOTORE":
                        // Same constructor shape as the trailer case, with false as the fourth
                        // argument for the non-PDF query.
                        DatiComproprietarioCiclomotore ciclomotore = new DatiComproprietarioCiclomotore(targa, username, password, false);
                        // Non-empty or null error code: the error is copied and logged, the owner
                        // and lessee data are skipped, and the break below exits the switch.
                        if (ciclomotore.CodiceErrore != "")
                        {
                            infoVisura.CodiceErrore = ciclomotore.CodiceErrore;
                            infoVisura.DescrizioneErrore = ciclomotore.DescrizioneErrore;
                            Serilog.Log.Information($"{ciclomotore.CodiceErrore}: {ciclomotore.DescrizioneErrore}");
                            break;
                        }
                        // Same one-to-one owner copy as the trailer branch; the field list must
                        // stay aligned with InfoVisura's owner properties.
                        infoVisura.Cognome = ciclomotore.Cognome;
                        infoVisura.Nome = ciclomotore.Nome;
                        infoVisura.Sesso = ciclomotore.Sesso;
                        infoVisura.DataNascita = ciclomotore.DataNascita;
                        infoVisura.ComuneNascita = ciclomotore.ComuneNascita;
                        infoVisura.ProvinciaNascita = ciclomotore.ProvinciaNascita;
                        infoVisura.StatoNascita = ciclomotore.StatoNascita;
                        infoVisura.CAPNascita = ciclomotore.CAPNascita;
                        infoVisura.CodiceCatastaleNascita = ciclomotore.CodiceCatastaleNascita;
                        infoVisura.LocalitaEsteraNascita = ciclomotore.LocalitaEsteraNascita;
                        infoVisura.CodISTATNascita = ciclomotore.CodISTATNascita;
                        infoVisura.CodiceFiscale = ciclomotore.CodiceFiscale;
                        infoVisura.ComuneResidenza = ciclomotore.ComuneResidenza;
                        infoVisura.ProvinciaResidenza = ciclomotore.ProvinciaResidenza;
                        infoVisura.StatoResidenza = ciclomotore.StatoResidenza;
                        infoVisura.CapResidenza = ciclomotore.CapResidenza;
                        infoVisura.CodiceCatastaleResidenza = ciclomotore.CodiceCatastaleResidenza;
                        infoVisura.LocalitaEsteraResidenza = ciclomotore.LocalitaEsteraResidenza;
                        infoVisura.CodISTATResidenza = ciclomotore.CodISTATResidenza;
                        infoVisura.IndirizzoResidenza = ciclomotore.IndirizzoResidenza;
                        infoVisura.Marca = ciclomotore.Marca;
                        infoVisura.Modello = ciclomotore.Modello;
                        // Lessee lookup for mopeds, run only after the owner lookup succeeded.
                        DatiLocatarioCiclomotore locatarioCiclomotore = new DatiLocatarioCiclomotore(targa, username, password);
                        // The lessee is copied only when both parts hold: an empty error code and
                        // a non-empty surname. Example: if the lookup returns error code "" and
                        // surname "", nothing is copied and nothing is logged, so the Locatario
                        // fields keep their defaults.
                        if (locatarioCiclomotore.CodiceErrore == "" && locatarioCiclomotore.Cognome != "")
                        {
                            if (locatarioCiclomotore.CodiceErrore != "")
                            {
                                Serilog.Log.Information($"Locatario - {locatarioCiclomotore.CodiceErrore}: {locatarioCiclomotore.DescrizioneErrore}");
                            }
                            else if (locatarioCiclomotore.Cognome != "")
                            {
                                // Copies the lessee's identity, birth and residence data into the
                                // Locatario fields that the lessee licence lookup after the switch
                                // reads.
                                infoVisura.CognomeLocatario = locatarioCiclomotore.Cognome;
                                infoVisura.NomeLocatario = locatarioCiclomotore.Nome;
                                infoVisura.SessoLocatario = locatarioCiclomotore.Sesso;
                                infoVisura.DataNascitaLocatario = locatarioCiclomotore.DataNascita;
                                infoVisura.ComuneNascitaLocatario = locatarioCiclomotore.ComuneNascita;
                                infoVisura.ProvinciaNascitaLocatario = locatarioCiclomotore.ProvinciaNascita;
                                infoVisura.StatoNascitaLocatario = locatarioCiclomotore.StatoNascita;
                                infoVisura.CAPNascitaLocatario = locatarioCiclomotore.CAPNascita;
                                infoVisura.CodiceCatastaleNascitaLocatario = locatarioCiclomotore.CodiceCatastaleNascita;
                                infoVisura.LocalitaEsteraNascitaLocatario = locatarioCiclomotore.LocalitaEsteraNascita;
                                infoVisura.CodISTATNascitaLocatario = locatarioCiclomotore.CodISTATNascita;
                                infoVisura.CodiceFiscaleLocatario = locatarioCiclomotore.CodiceFiscale;
                                infoVisura.ComuneResidenzaLocatario = locatarioCiclomotore.ComuneResidenza;
                                infoVisura.ProvinciaResidenzaLocatario = locatarioCiclomotore.ProvinciaResidenza;
                                infoVisura.StatoResidenzaLocatario = locatarioCiclomotore.StatoResidenza;
                                infoVisura.CapResidenzaLocatario = locatarioCiclomotore.CapResidenza;
                                infoVisura.CodiceCatastaleResidenzaLocatario = locatarioCiclomotore.CodiceCatastaleResidenza;
                                infoVisura.LocalitaEsteraResidenzaLocatario = locatarioCiclomotore.LocalitaEsteraResidenza;
                                infoVisura.CodISTATResidenzaLocatario = locatarioCiclomotore.CodISTATResidenza;
                                infoVisura.IndirizzoResidenzaLocatario = locatarioCiclomotore.IndirizzoResidenza;
                            }
                        }
                        // Ends the moped branch.
                        break;
                    // Motorcycle branch. Same owner-then-lessee pattern, using the motorcycle
                    // lookup classes.
                    case "MOTOVEICOLO":
                        // Non-PDF owner query for a motorcycle, with false as the last argument.
                        DatiComproprietarioMotoveicolo motoveicolo = new DatiComproprietarioMotoveicolo(targa, username, password, false);
                        // Owner error short-circuits the branch in the same way as the other
                        // vehicle types.
                        if (motoveicolo.CodiceErrore != "")
                        {
                            infoVisura.CodiceErrore = motoveicolo.CodiceErrore;
                            infoVisura.DescrizioneErrore = motoveicolo.DescrizioneErrore;
                            Serilog.Log.Information($"{motoveicolo.CodiceErrore}: {motoveicolo.DescrizioneErrore}");
                            break;
                        }
                        // Owner fields copied one to one, including make and model.
                        infoVisura.Cognome = motoveicolo.Cognome;
                        infoVisura.Nome = motoveicolo.Nome;
                        infoVisura.Sesso = motoveicolo.Sesso;
                        infoVisura.DataNascita = motoveicolo.DataNascita;
                        infoVisura.ComuneNascita = motoveicolo.ComuneNascita;
                        infoVisura.ProvinciaNascita = motoveicolo.ProvinciaNascita;
                        infoVisura.StatoNascita = motoveicolo.StatoNascita;
                        infoVisura.CAPNascita = motoveicolo.CAPNascita;
                        infoVisura.CodiceCatastaleNascita = motoveicolo.CodiceCatastaleNascita;
                        infoVisura.LocalitaEsteraNascita = motoveicolo.LocalitaEsteraNascita;
                        infoVisura.CodISTATNascita = motoveicolo.CodISTATNascita;
                        infoVisura.CodiceFiscale = motoveicolo.CodiceFiscale;
                        infoVisura.ComuneResidenza = motoveicolo.ComuneResidenza;
                        infoVisura.ProvinciaResidenza = motoveicolo.ProvinciaResidenza;
                        infoVisura.StatoResidenza = motoveicolo.StatoResidenza;
                        infoVisura.CapResidenza = motoveicolo.CapResidenza;
                        infoVisura.CodiceCatastaleResidenza = motoveicolo.CodiceCatastaleResidenza;
                        infoVisura.LocalitaEsteraResidenza = motoveicolo.LocalitaEsteraResidenza;
                        infoVisura.CodISTATResidenza = motoveicolo.CodISTATResidenza;
                        infoVisura.IndirizzoResidenza = motoveicolo.IndirizzoResidenza;
                        infoVisura.Marca = motoveicolo.Marca;
                        infoVisura.Modello = motoveicolo.Modello;
                        // Lessee query for the same plate, reached only after a successful owner
                        // lookup.
                        DatiLocatarioMotoveicolo locatarioMotoveicolo = new DatiLocatarioMotoveicolo(targa, username, password);
                        // Combined test: the lessee is copied only on an empty error code together
                        // with a non-empty surname. Any other outcome leaves the Locatario fields
                        // untouched.
                        if (locatarioMotoveicolo.CodiceErrore == "" && locatarioMotoveicolo.Cognome != "")
                        {
                            if (locatarioMotoveicolo.CodiceErrore != "")
                            {
                                Serilog.Log.Information($"Locatario - {locatarioMotoveicolo.CodiceErrore}: {locatarioMotoveicolo.DescrizioneErrore}");
                            }
                            else if (locatarioMotoveicolo.Cognome != "")
                            {
                                // Lessee fields copied under the same names with the Locatario
                                // suffix.
                                infoVisura.CognomeLocatario = locatarioMotoveicolo.Cognome;
                                infoVisura.NomeLocatario = locatarioMotoveicolo.Nome;
                                infoVisura.SessoLocatario = locatarioMotoveicolo.Sesso;
                                infoVisura.DataNascitaLocatario = locatarioMotoveicolo.DataNascita;
                                infoVisura.ComuneNascitaLocatario = locatarioMotoveicolo.ComuneNascita;
                                infoVisura.ProvinciaNascitaLocatario = locatarioMotoveicolo.ProvinciaNascita;
                                infoVisura.StatoNascitaLocatario = locatarioMotoveicolo.StatoNascita;
                                infoVisura.CAPNascitaLocatario = locatarioMotoveicolo.CAPNascita;
                                infoVisura.CodiceCatastaleNascitaLocatario = locatarioMotoveicolo.CodiceCatastaleNascita;
                                infoVisura.LocalitaEsteraNascitaLocatario = locatarioMotoveicolo.LocalitaEsteraNascita;
                                infoVisura.CodISTATNascitaLocatario = locatarioMotoveicolo.CodISTATNascita;
                                infoVisura.CodiceFiscaleLocatario = locatarioMotoveicolo.CodiceFiscale;
                                infoVisura.ComuneResidenzaLocatario = locatarioMotoveicolo.ComuneResidenza;
                                infoVisura.ProvinciaResidenzaLocatario = locatarioMotoveicolo.ProvinciaResidenza;
                                infoVisura.StatoResidenzaLocatario = locatarioMotoveicolo.StatoResidenza;
                                infoVisura.CapResidenzaLocatario = locatarioMotoveicolo.CapResidenza;
                                infoVisura.CodiceCatastaleResidenzaLocatario = locatarioMotoveicolo.CodiceCatastaleResidenza;
                                infoVisura.LocalitaEsteraResidenzaLocatario = locatarioMotoveicolo.LocalitaEsteraResidenza;
                                infoVisura.CodISTATResidenzaLocatario = locatarioMotoveicolo.CodISTATResidenza;
                                infoVisura.IndirizzoResidenzaLocatario = locatarioMotoveicolo.IndirizzoResidenza;
                            }
                        }
                        // Ends the motorcycle branch.
                        break;
                    // The label includes the dot and the abbreviation exactly. A request must send
                    // "MACCH.AGRICOLA" to reach the agricultural lookup; otherwise it falls to
                    // default.
                    case "MACCH.AGRICOLA":
                        // Non-PDF agricultural owner query, with false as the last argument.
                        DatiComproprietarioMacchinaAgricola agricola = new DatiComproprietarioMacchinaAgricola(targa, username, password, false);
                        // Owner error handling is identical to the other branches: copy, log at
                        // Information level, break.
                        if (agricola.CodiceErrore != "")
                        {
                            infoVisura.CodiceErrore = agricola.CodiceErrore;
                            infoVisura.DescrizioneErrore = agricola.DescrizioneErrore;
                            Serilog.Log.Information($"{agricola.CodiceErrore}: {agricola.DescrizioneErrore}");
                            break;
                        }
                        // One-to-one owner copy for the agricultural lookup.
                        infoVisura.Cognome = agricola.Cognome;
                        infoVisura.Nome = agricola.Nome;
                        infoVisura.Sesso = agricola.Sesso;
                        infoVisura.DataNascita = agricola.DataNascita;
                        infoVisura.ComuneNascita = agricola.ComuneNascita;
                        infoVisura.ProvinciaNascita = agricola.ProvinciaNascita;
                        infoVisura.StatoNascita = agricola.StatoNascita;
                        infoVisura.CAPNascita = agricola.CAPNascita;
                        infoVisura.CodiceCatastaleNascita = agricola.CodiceCatastaleNascita;
                        infoVisura.LocalitaEsteraNascita = agricola.LocalitaEsteraNascita;
                        infoVisura.CodISTATNascita = agricola.CodISTATNascita;
                        infoVisura.CodiceFiscale = agricola.CodiceFiscale;
                        infoVisura.ComuneResidenza = agricola.ComuneResidenza;
                        infoVisura.ProvinciaResidenza = agricola.ProvinciaResidenza;
                        infoVisura.StatoResidenza = agricola.StatoResidenza;
                        infoVisura.CapResidenza = agricola.CapResidenza;
                        infoVisura.CodiceCatastaleResidenza = agricola.CodiceCatastaleResidenza;
                        infoVisura.LocalitaEsteraResidenza = agricola.LocalitaEsteraResidenza;
                        infoVisura.CodISTATResidenza = agricola.CodISTATResidenza;
                        infoVisura.IndirizzoResidenza = agricola.IndirizzoResidenza;
                        infoVisura.Marca = agricola.Marca;
                        infoVisura.Modello = agricola.Modello;
                        // Agricultural lessee query, reached only after a successful owner lookup.
                        DatiLocatarioMacchinaAgricola locatarioAgricola = new DatiLocatarioMacchinaAgricola(targa, username, password);
                        // Copies only on an empty error code with a non-empty surname, so an
                        // absent lessee leaves the Locatario fields at their defaults.
                        if (locatarioAgricola.CodiceErrore == "" && locatarioAgricola.Cognome != "")
                        {
                            if (locatarioAgricola.CodiceErrore != "")
                            {
                                Serilog.Log.Information($"Locatario - {locatarioAgricola.CodiceErrore}: {locatarioAgricola.DescrizioneErrore}");
                            }
                            else if (locatarioAgricola.Cognome != "")
                            {
                                // Lessee copy into the Locatario fields.
                                infoVisura.CognomeLocatario = locatarioAgricola.Cognome;
                                infoVisura.NomeLocatario = locatarioAgricola.Nome;
                                infoVisura.SessoLocatario = locatarioAgricola.Sesso;
                                infoVisura.DataNascitaLocatario = locatarioAgricola.DataNascita;
                                infoVisura.ComuneNascitaLocatario = locatarioAgricola.ComuneNascita;
                                infoVisura.ProvinciaNascitaLocatario = locatarioAgricola.ProvinciaNascita;
                                infoVisura.StatoNascitaLocatario = locatarioAgricola.StatoNascita;
                                infoVisura.CAPNascitaLocatario = locatarioAgricola.CAPNascita;
                                infoVisura.CodiceCatastaleNascitaLocatario = locatarioAgricola.CodiceCatastaleNascita;
                                infoVisura.LocalitaEsteraNascitaLocatario = locatarioAgricola.LocalitaEsteraNascita;
                                infoVisura.CodISTATNascitaLocatario = locatarioAgricola.CodISTATNascita;
                                infoVisura.CodiceFiscaleLocatario = locatarioAgricola.CodiceFiscale;
                                infoVisura.ComuneResidenzaLocatario = locatarioAgricola.ComuneResidenza;
                                infoVisura.ProvinciaResidenzaLocatario = locatarioAgricola.ProvinciaResidenza;
                                infoVisura.StatoResidenzaLocatario = locatarioAgricola.StatoResidenza;
                                infoVisura.CapResidenzaLocatario = locatarioAgricola.CapResidenza;
                                infoVisura.CodiceCatastaleResidenzaLocatario = locatarioAgricola.CodiceCatastaleResidenza;
                                infoVisura.LocalitaEsteraResidenzaLocatario = locatarioAgricola.LocalitaEsteraResidenza;
                                infoVisura.CodISTATResidenzaLocatario = locatarioAgricola.CodISTATResidenza;
                                infoVisura.IndirizzoResidenzaLocatario = locatarioAgricola.IndirizzoResidenza;
                            }
                        }
                        // Ends the agricultural branch.
                        break;
                    // This branch exists only in RichiestaVisureMCTC. In RichiestaPDFVisureMCTC
                    // the same label has no case of its own and falls to the generic default
                    // lookup.
                    case "MACCH.OPERATRICE":
                        // The constructor takes three arguments, unlike the other owner lookups,
                        // which take four. No true/false flag is passed for this vehicle type.
                        DatiComproprietarioMacchinaOperatrice operatrice = new DatiComproprietarioMacchinaOperatrice(targa, username, password);
                        // Owner error short-circuits exactly as in the other branches.
                        if (operatrice.CodiceErrore != "")
                        {
                            infoVisura.CodiceErrore = operatrice.CodiceErrore;
                            infoVisura.DescrizioneErrore = operatrice.DescrizioneErrore;
                            Serilog.Log.Information($"{operatrice.CodiceErrore}: {operatrice.DescrizioneErrore}");
                            break;
                        }
                        // One-to-one owner copy for the operating-machine lookup.
                        infoVisura.Cognome = operatrice.Cognome;
                        infoVisura.Nome = operatrice.Nome;
                        infoVisura.Sesso = operatrice.Sesso;
                        infoVisura.DataNascita = operatrice.DataNascita;
                        infoVisura.ComuneNascita = operatrice.ComuneNascita;
                        infoVisura.ProvinciaNascita = operatrice.ProvinciaNascita;
                        infoVisura.StatoNascita = operatrice.StatoNascita;
                        infoVisura.CAPNascita = operatrice.CAPNascita;
                        infoVisura.CodiceCatastaleNascita = operatrice.CodiceCatastaleNascita;
                        infoVisura.LocalitaEsteraNascita = operatrice.LocalitaEsteraNascita;
                        infoVisura.CodISTATNascita = operatrice.CodISTATNascita;
                        infoVisura.CodiceFiscale = operatrice.CodiceFiscale;
                        infoVisura.ComuneResidenza = operatrice.ComuneResidenza;
                        infoVisura.ProvinciaResidenza = operatrice.ProvinciaResidenza;
                        infoVisura.StatoResidenza = operatrice.StatoResidenza;
                        infoVisura.CapResidenza = operatrice.CapResidenza;
                        infoVisura.CodiceCatastaleResidenza = operatrice.CodiceCatastaleResidenza;
                        infoVisura.LocalitaEsteraResidenza = operatrice.LocalitaEsteraResidenza;
                        infoVisura.CodISTATResidenza = operatrice.CodISTATResidenza;
                        infoVisura.IndirizzoResidenza = operatrice.IndirizzoResidenza;
                        infoVisura.Marca = operatrice.Marca;
                        infoVisura.Modello = operatrice.Modello;
                        // Operating-machine lessee query, using the same three-argument shape as
                        // the other lessee classes.
                        DatiLocatarioMacchinaOperatrice locatarioOperatrice = new DatiLocatarioMacchinaOperatrice(targa, username, password);
                        // Lessee copied only on an empty error code with a non-empty surname.
                        if (locatarioOperatrice.CodiceErrore == "" && locatarioOperatrice.Cognome != "")
                        {
                            if (locatarioOperatrice.CodiceErrore != "")
                            {
                                Serilog.Log.Information($"Locatario - {locatarioOperatrice.CodiceErrore}: {locatarioOperatrice.DescrizioneErrore}");
                            }
                            else if (locatarioOperatrice.Cognome != "")
                            {
                                // Lessee copy into the Locatario fields.
                                infoVisura.CognomeLocatario = locatarioOperatrice.Cognome;
                                infoVisura.NomeLocatario = locatarioOperatrice.Nome;
                                infoVisura.SessoLocatario = locatarioOperatrice.Sesso;
                                infoVisura.DataNascitaLocatario = locatarioOperatrice.DataNascita;
                                infoVisura.ComuneNascitaLocatario = locatarioOperatrice.ComuneNascita;
                                infoVisura.ProvinciaNascitaLocatario = locatarioOperatrice.ProvinciaNascita;
                                infoVisura.StatoNascitaLocatario = locatarioOperatrice.StatoNascita;
                                infoVisura.CAPNascitaLocatario = locatarioOperatrice.CAPNascita;
                                infoVisura.CodiceCatastaleNascitaLocatario = locatarioOperatrice.CodiceCatastaleNascita;
                                infoVisura.LocalitaEsteraNascitaLocatario = locatarioOperatrice.LocalitaEsteraNascita;
                                infoVisura.CodISTATNascitaLocatario = locatarioOperatrice.CodISTATNascita;
                                infoVisura.CodiceFiscaleLocatario = locatarioOperatrice.CodiceFiscale;
                                infoVisura.ComuneResidenzaLocatario = locatarioOperatrice.ComuneResidenza;
                                infoVisura.ProvinciaResidenzaLocatario = locatarioOperatrice.ProvinciaResidenza;
                                infoVisura.StatoResidenzaLocatario = locatarioOperatrice.StatoResidenza;
                                infoVisura.CapResidenzaLocatario = locatarioOperatrice.CapResidenza;
                                infoVisura.CodiceCatastaleResidenzaLocatario = locatarioOperatrice.CodiceCatastaleResidenza;
                                infoVisura.LocalitaEsteraResidenzaLocatario = locatarioOperatrice.LocalitaEsteraResidenza;
                                infoVisura.CodISTATResidenzaLocatario = locatarioOperatrice.CodISTATResidenza;
                                infoVisura.IndirizzoResidenzaLocatario = locatarioOperatrice.IndirizzoResidenza;
                            }
                        }
                        // Ends the operating-machine branch.
                        break;
                    // Catches every other value, including null, empty text and case variants of
                    // the labels above. Example: "motoveicolo" in lower case is handled here by
                    // the generic lookup, not by the motorcycle one.
                    default:
                        // Generic owner query, with false as the last argument for the non-PDF
                        // request.
                        DatiComproprietario comproprietario = new DatiComproprietario(targa, username, password, false);
                        // Owner error short-circuits as in the named branches.
                        if (comproprietario.CodiceErrore != "")
                        {
                            infoVisura.CodiceErrore = comproprietario.CodiceErrore;
                            infoVisura.DescrizioneErrore = comproprietario.DescrizioneErrore;
                            Serilog.Log.Information($"{comproprietario.CodiceErrore}: {comproprietario.DescrizioneErrore}");
                            break;
                        }
                        // One-to-one owner copy from the generic lookup.
                        infoVisura.Cognome = comproprietario.Cognome;
                        infoVisura.Nome = comproprietario.Nome;
                        infoVisura.Sesso = comproprietario.Sesso;
                        infoVisura.DataNascita = comproprietario.DataNascita;
                        infoVisura.ComuneNascita = comproprietario.ComuneNascita;
                        infoVisura.ProvinciaNascita = comproprietario.ProvinciaNascita;
                        infoVisura.StatoNascita = comproprietario.StatoNascita;
                        infoVisura.CAPNascita = comproprietario.CAPNascita;
                        infoVisura.CodiceCatastaleNascita = comproprietario.CodiceCatastaleNascita;
                        infoVisura.LocalitaEsteraNascita = comproprietario.LocalitaEsteraNascita;
                        infoVisura.CodISTATNascita = comproprietario.CodISTATNascita;
                        infoVisura.CodiceFiscale = comproprietario.CodiceFiscale;
                        infoVisura.ComuneResidenza = comproprietario.ComuneResidenza;
                        infoVisura.ProvinciaResidenza = comproprietario.ProvinciaResidenza;
                        infoVisura.StatoResidenza = comproprietario.StatoResidenza;
                        infoVisura.CapResidenza = comproprietario.CapResidenza;
                        infoVisura.CodiceCatastaleResidenza = comproprietario.CodiceCatastaleResidenza;
                        infoVisura.LocalitaEsteraResidenza = comproprietario.LocalitaEsteraResidenza;
                        infoVisura.CodISTATResidenza = comproprietario.CodISTATResidenza;
                        infoVisura.IndirizzoResidenza = comproprietario.IndirizzoResidenza;
                        infoVisura.Marca = comproprietario.Marca;
                        infoVisura.Modello = comproprietario.Modello;
                        // Generic lessee query, run only after a successful owner lookup.
                        DatiLocatario locatario = new DatiLocatario(targa, username, password);
                        // Copies only on an empty error code with a non-empty surname.
                        if (locatario.CodiceErrore == "" && locatario.Cognome != "")
                        {
                            if (locatario.CodiceErrore != "")
                            {
                                Serilog.Log.Information($"Locatario - {locatario.CodiceErrore}: {locatario.DescrizioneErrore}");
                            }
                            else if (locatario.Cognome != "")
                            {
                                // Lessee copy into the Locatario fields.
                                infoVisura.CognomeLocatario = locatario.Cognome;
                                infoVisura.NomeLocatario = locatario.Nome;
                                infoVisura.SessoLocatario = locatario.Sesso;
                                infoVisura.DataNascitaLocatario = locatario.DataNascita;
                                infoVisura.ComuneNascitaLocatario = locatario.ComuneNascita;
                                infoVisura.ProvinciaNascitaLocatario = locatario.ProvinciaNascita;
                                infoVisura.StatoNascitaLocatario = locatario.StatoNascita;
                                infoVisura.CAPNascitaLocatario = locatario.CAPNascita;
                                infoVisura.CodiceCatastaleNascitaLocatario = locatario.CodiceCatastaleNascita;
                                infoVisura.LocalitaEsteraNascitaLocatario = locatario.LocalitaEsteraNascita;
                                infoVisura.CodISTATNascitaLocatario = locatario.CodISTATNascita;
                                infoVisura.CodiceFiscaleLocatario = locatario.CodiceFiscale;
                                infoVisura.ComuneResidenzaLocatario = locatario.ComuneResidenza;
                                infoVisura.ProvinciaResidenzaLocatario = locatario.ProvinciaResidenza;
                                infoVisura.StatoResidenzaLocatario = locatario.StatoResidenza;
                                infoVisura.CapResidenzaLocatario = locatario.CapResidenza;
                                infoVisura.CodiceCatastaleResidenzaLocatario = locatario.CodiceCatastaleResidenza;
                                infoVisura.LocalitaEsteraResidenzaLocatario = locatario.LocalitaEsteraResidenza;
                                infoVisura.CodISTATResidenzaLocatario = locatario.CodISTATResidenza;
                                infoVisura.IndirizzoResidenzaLocatario = locatario.IndirizzoResidenza;
                            }
                        }
                        // Ends the default branch and the switch; the licence enrichment below
                        // runs for every branch.
                        break;
                }
                // Licence enrichment stage. It works only from fields already copied into
                // infoVisura, so it does not depend on which lookup class filled them.
                if (infoVisura != null)
                {
                    // The owner licence lookup runs when the surname is anything but the empty
                    // string. On the owner-error path Cognome was never assigned, so whether the
                    // lookup runs there depends on InfoVisura's default for that property.
                    if (infoVisura.Cognome != "")
                    {
                        // The licence query is keyed on the person, not the plate. It sends tax
                        // code, names, birth date and birth place, and StatoNascita is passed as
                        // StatoEsteroNascita. ProviciaNascita is the request property's name as it
                        // stands.
                        DatiPatente patente = new DatiPatente(new DatiRichiestaTarga
                        {
                            CodiceFiscale = infoVisura.CodiceFiscale,
                            Cognome = infoVisura.Cognome,
                            Nome = infoVisura.Nome,
                            DataNascita = infoVisura.DataNascita,
                            ProviciaNascita = infoVisura.ProvinciaNascita,
                            ComuneNascita = infoVisura.ComuneNascita,
                            StatoEsteroNascita = infoVisura.StatoNascita,
                        }, username, password);
                        // A non-empty PatenteNumero is taken as the sign that a licence was found.
                        // With an empty number, every owner licence field keeps its default.
                        if (patente != null && patente.PatenteNumero != "")
                        {
                            // Licence category, issuing province, number, letter and dates are
                            // copied as a group, so they all come from the same DatiPatente
                            // result.
                            infoVisura.PatenteCategoria = patente.PatenteCategoria;
                            infoVisura.ProvRilascioPatente = patente.ProvRilascioPatente;
                            infoVisura.PatenteNumero = patente.PatenteNumero;
                            infoVisura.PatenteLettera = patente.PatenteLettera;
                            infoVisura.PatenteDataRilascio = patente.PatenteDataRilascio;
                            infoVisura.PatenteDataScadenza = patente.PatenteDataScadenza;
                            // VecchiaPatente is copied along with the rest of the group and is not
                            // interpreted here.
                            infoVisura.VecchiaPatente = patente.VecchiaPatente;
                        }
                    }
                    // Lessee licence lookup. CognomeLocatario is set only by a lessee copy above.
                    // When no lessee was copied, the property's InfoVisura default decides whether
                    // this lookup runs.
                    if (infoVisura.CognomeLocatario != "")
                    {
                        // Same request shape as the owner licence lookup, built from the Locatario
                        // fields and sent with the same credentials.
                        DatiPatente patenteLocatario = new DatiPatente(new DatiRichiestaTarga
                        {
                            CodiceFiscale = infoVisura.CodiceFiscaleLocatario,
                            Cognome = infoVisura.CognomeLocatario,
                            Nome = infoVisura.NomeLocatario,
                            DataNascita = infoVisura.DataNascitaLocatario,
                            ProviciaNascita = infoVisura.ProvinciaNascitaLocatario,
                            ComuneNascita = infoVisura.ComuneNascitaLocatario,
                            StatoEsteroNascita = infoVisura.StatoNascitaLocatario,
                        }, username, password);
                        // Lessee licence fields are filled only when a licence number came back,
                        // mirroring the owner test above.
                        if (patenteLocatario != null && patenteLocatario.PatenteNumero != "")
                        {
                            // Copied into the Locatario-suffixed licence properties so the owner's
                            // licence data is not overwritten.
                            infoVisura.PatenteCategoriaLocatario = patenteLocatario.PatenteCategoria;
                            infoVisura.ProvRilascioPatenteLocatario = patenteLocatario.ProvRilascioPatente;
                            infoVisura.PatenteNumeroLocatario = patenteLocatario.PatenteNumero;
                            infoVisura.PatenteLetteraLocatario = patenteLocatario.PatenteLettera;
                            infoVisura.PatenteDataRilascioLocatario = patenteLocatario.PatenteDataRilascio;
                            infoVisura.PatenteDataScadenzaLocatario = patenteLocatario.PatenteDataScadenza;
                            infoVisura.VecchiaPatenteLocatario = patenteLocatario.VecchiaPatente;
                        }
                    }
                }
                // Returns the merged record. Callers must test CodiceErrore to tell an
                // owner-lookup failure from an empty result, because both come back as a normal
                // return value.
                return infoVisura;
            }
            catch (Exception ex)
            {
                // The message and stack trace go to one Error entry, separated by a blank line,
                // before the exception leaves the method.
                Serilog.Log.Error(ex.Message + "\n\n" + ex.StackTrace);
                // Rethrows, so callers still see every exception raised by the request read or by
                // the lookups; nothing is swallowed here.
                throw ex;
            }
        }
        /// <summary>
        /// Owner-only query that also returns the PDF_Base64 value. It runs no lessee lookup and no
        /// licence lookups, so the Locatario and licence fields of the result keep their InfoVisura
        /// defaults.
        /// </summary>
        public InfoVisura RichiestaPDFVisureMCTC(DatiRichiestaVisura datiRichiesta)
        {
            // Same wrapping as RichiestaVisureMCTC: every failure is logged and then rethrown.
            try
            {
                string targa = datiRichiesta.Targa;
                string username = datiRichiesta.Username;
                string password = datiRichiesta.Password;
                string tipoVeicolo = datiRichiesta.TipoVeicolo;
                // Created before the switch so an owner error still returns an object carrying
                // only the error code and description.
                InfoVisura infoVisura = new InfoVisura();
                // Four named labels plus default. "MACCH.OPERATRICE" has no case here, so it
                // reaches default and the generic DatiComproprietario lookup, unlike in
                // RichiestaVisureMCTC.
                switch (tipoVeicolo)
                {
                    // Moped branch; the case order here differs from RichiestaVisureMCTC, which
                    // has no effect on which case matches.
                    case "CICLOMOTORE":
                        // Same class as the non-PDF moped query, but constructed with true; this
                        // is the path whose PDF_Base64 value is read.
                        DatiComproprietarioCiclomotore ciclomotore = new DatiComproprietarioCiclomotore(targa, username, password, true);
                        // An error code here means neither the data fields nor PDF_Base64 are
                        // copied.
                        if (ciclomotore.CodiceErrore != "")
                        {
                            infoVisura.CodiceErrore = ciclomotore.CodiceErrore;
                            infoVisura.DescrizioneErrore = ciclomotore.DescrizioneErrore;
                            Serilog.Log.Information($"{ciclomotore.CodiceErrore}: {ciclomotore.DescrizioneErrore}");
                            break;
                        }
                        // Owner fields copied exactly as in the non-PDF method, so both methods
                        // return the same owner data for the same lookup result.
                        infoVisura.Cognome = ciclomotore.Cognome;
                        infoVisura.Nome = ciclomotore.Nome;
                        infoVisura.Sesso = ciclomotore.Sesso;
                        infoVisura.DataNascita = ciclomotore.DataNascita;
                        infoVisura.ComuneNascita = ciclomotore.ComuneNascita;
                        infoVisura.ProvinciaNascita = ciclomotore.ProvinciaNascita;
                        infoVisura.StatoNascita = ciclomotore.StatoNascita;
                        infoVisura.CAPNascita = ciclomotore.CAPNascita;
                        infoVisura.CodiceCatastaleNascita = ciclomotore.CodiceCatastaleNascita;
                        infoVisura.LocalitaEsteraNascita = ciclomotore.LocalitaEsteraNascita;
                        infoVisura.CodISTATNascita = ciclomotore.CodISTATNascita;
                        infoVisura.CodiceFiscale = ciclomotore.CodiceFiscale;
                        infoVisura.ComuneResidenza = ciclomotore.ComuneResidenza;
                        infoVisura.ProvinciaResidenza = ciclomotore.ProvinciaResidenza;
                        infoVisura.StatoResidenza = ciclomotore.StatoResidenza;
                        infoVisura.CapResidenza = ciclomotore.CapResidenza;
                        infoVisura.CodiceCatastaleResidenza = ciclomotore.CodiceCatastaleResidenza;
                        infoVisura.LocalitaEsteraResidenza = ciclomotore.LocalitaEsteraResidenza;
                        infoVisura.CodISTATResidenza = ciclomotore.CodISTATResidenza;
                        infoVisura.IndirizzoResidenza = ciclomotore.IndirizzoResidenza;
                        infoVisura.Marca = ciclomotore.Marca;
                        infoVisura.Modello = ciclomotore.Modello;
                        // Read from the same lookup object as the owner data, so it matches the
                        // record above. It is passed through without decoding or checks.
                        infoVisura.PDF_Base64 = ciclomotore.PDF_Base64;
                        // Ends the moped branch; no lessee or licence step follows in this method.
                        break;
                    // Trailer branch for the PDF request.
                    case "RIMORCHIO":
                        // Trailer owner query constructed with true.
                        DatiComproprietarioRimorchio rimorchio = new DatiComproprietarioRimorchio(targa, username, password, true);
                        // Error handling matches the moped branch: copy, log, break.
                        if (rimorchio.CodiceErrore != "")
                        {
                            infoVisura.CodiceErrore = rimorchio.CodiceErrore;
                            infoVisura.DescrizioneErrore = rimorchio.DescrizioneErrore;
                            Serilog.Log.Information($"{rimorchio.CodiceErrore}: {rimorchio.DescrizioneErrore}");
                            break;
                        }
                        // One-to-one owner copy for the trailer.
                        infoVisura.Cognome = rimorchio.Cognome;
                        infoVisura.Nome = rimorchio.Nome;
                        infoVisura.Sesso = rimorchio.Sesso;
                        infoVisura.DataNascita = rimorchio.DataNascita;
                        infoVisura.ComuneNascita = rimorchio.ComuneNascita;
                        infoVisura.ProvinciaNascita = rimorchio.ProvinciaNascita;
                        infoVisura.StatoNascita = rimorchio.StatoNascita;
                        infoVisura.CAPNascita = rimorchio.CAPNascita;
                        infoVisura.CodiceCatastaleNascita = rimorchio.CodiceCatastaleNascita;
                        infoVisura.LocalitaEsteraNascita = rimorchio.LocalitaEsteraNascita;
                        infoVisura.CodISTATNascita = rimorchio.CodISTATNascita;
                        infoVisura.CodiceFiscale = rimorchio.CodiceFiscale;
                        infoVisura.ComuneResidenza = rimorchio.ComuneResidenza;
                        infoVisura.ProvinciaResidenza = rimorchio.ProvinciaResidenza;
                        infoVisura.StatoResidenza = rimorchio.StatoResidenza;
                        infoVisura.CapResidenza = rimorchio.CapResidenza;
                        infoVisura.CodiceCatastaleResidenza = rimorchio.CodiceCatastaleResidenza;
                        infoVisura.LocalitaEsteraResidenza = rimorchio.LocalitaEsteraResidenza;
                        infoVisura.CodISTATResidenza = rimorchio.CodISTATResidenza;
                        infoVisura.IndirizzoResidenza = rimorchio.IndirizzoResidenza;
                        infoVisura.Marca = rimorchio.Marca;
                        infoVisura.Modello = rimorchio.Modello;
                        // PDF_Base64 from the trailer lookup.
                        infoVisura.PDF_Base64 = rimorchio.PDF_Base64;
                        break;
                    // Motorcycle branch for the PDF request.
                    case "MOTOVEICOLO":
                        // Motorcycle owner query constructed with true.
                        DatiComproprietarioMotoveicolo motoveicolo = new DatiComproprietarioMotoveicolo(targa, username, password, true);
                        // Error handling matches the moped branch: copy, log, break.
                        if (motoveicolo.CodiceErrore != "")
                        {
                            infoVisura.CodiceErrore = motoveicolo.CodiceErrore;
                            infoVisura.DescrizioneErrore = motoveicolo.DescrizioneErrore;
                            Serilog.Log.Information($"{motoveicolo.CodiceErrore}: {motoveicolo.DescrizioneErrore}");
                            break;
                        }
                        // One-to-one owner copy for the motorcycle.
                        infoVisura.Cognome = motoveicolo.Cognome;
                        infoVisura.Nome = motoveicolo.Nome;
                        infoVisura.Sesso = motoveicolo.Sesso;
                        infoVisura.DataNascita = motoveicolo.DataNascita;
                        infoVisura.ComuneNascita = motoveicolo.ComuneNascita;
                        infoVisura.ProvinciaNascita = motoveicolo.ProvinciaNascita;
                        infoVisura.StatoNascita = motoveicolo.StatoNascita;
                        infoVisura.CAPNascita = motoveicolo.CAPNascita;
                        infoVisura.CodiceCatastaleNascita = motoveicolo.CodiceCatastaleNascita;
                        infoVisura.LocalitaEsteraNascita = motoveicolo.LocalitaEsteraNascita;
                        infoVisura.CodISTATNascita = motoveicolo.CodISTATNascita;
                        infoVisura.CodiceFiscale = motoveicolo.CodiceFiscale;
                        infoVisura.ComuneResidenza = motoveicolo.ComuneResidenza;
                        infoVisura.ProvinciaResidenza = motoveicolo.ProvinciaResidenza;
                        infoVisura.StatoResidenza = motoveicolo.StatoResidenza;
                        infoVisura.CapResidenza = motoveicolo.CapResidenza;
                        infoVisura.CodiceCatastaleResidenza = motoveicolo.CodiceCatastaleResidenza;
                        infoVisura.LocalitaEsteraResidenza = motoveicolo.LocalitaEsteraResidenza;
                        infoVisura.CodISTATResidenza = motoveicolo.CodISTATResidenza;
                        infoVisura.IndirizzoResidenza = motoveicolo.IndirizzoResidenza;
                        infoVisura.Marca = motoveicolo.Marca;
                        infoVisura.Modello = motoveicolo.Modello;
                        // PDF_Base64 from the motorcycle lookup.
                        infoVisura.PDF_Base64 = motoveicolo.PDF_Base64;
                        break;
                    // Agricultural branch for the PDF request; the dotted label must match
                    // exactly.
                    case "MACCH.AGRICOLA":
                        // Agricultural owner query constructed with true.
                        DatiComproprietarioMacchinaAgricola agricola = new DatiComproprietarioMacchinaAgricola(targa, username, password, true);
                        // Error handling matches the moped branch: copy, log, break.
                        if (agricola.CodiceErrore != "")
                        {
                            infoVisura.CodiceErrore = agricola.CodiceErrore;
                            infoVisura.DescrizioneErrore = agricola.DescrizioneErrore;
                            Serilog.Log.Information($"{agricola.CodiceErrore}: {agricola.DescrizioneErrore}");
                            break;
                        }
                        // One-to-one owner copy for the agricultural lookup.
                        infoVisura.Cognome = agricola.Cognome;
                        infoVisura.Nome = agricola.Nome;
                        infoVisura.Sesso = agricola.Sesso;
                        infoVisura.DataNascita = agricola.DataNascita;
                        infoVisura.ComuneNascita = agricola.ComuneNascita;
                        infoVisura.ProvinciaNascita = agricola.ProvinciaNascita;
                        infoVisura.StatoNascita = agricola.StatoNascita;
                        infoVisura.CAPNascita = agricola.CAPNascita;
                        infoVisura.CodiceCatastaleNascita = agricola.CodiceCatastaleNascita;
                        infoVisura.LocalitaEsteraNascita = agricola.LocalitaEsteraNascita;
                        infoVisura.CodISTATNascita = agricola.CodISTATNascita;
                        infoVisura.CodiceFiscale = agricola.CodiceFiscale;
                        infoVisura.ComuneResidenza = agricola.ComuneResidenza;
                        infoVisura.ProvinciaResidenza = agricola.ProvinciaResidenza;
                        infoVisura.StatoResidenza = agricola.StatoResidenza;
                        infoVisura.CapResidenza = agricola.CapResidenza;
                        infoVisura.CodiceCatastaleResidenza = agricola.CodiceCatastaleResidenza;
                        infoVisura.LocalitaEsteraResidenza = agricola.LocalitaEsteraResidenza;
                        infoVisura.CodISTATResidenza = agricola.CodISTATResidenza;
                        infoVisura.IndirizzoResidenza = agricola.IndirizzoResidenza;
                        infoVisura.Marca = agricola.Marca;
                        infoVisura.Modello = agricola.Modello;
                        // PDF_Base64 from the agricultural lookup.
                        infoVisura.PDF_Base64 = agricola.PDF_Base64;
                        break;
                    // Covers every other type value, including null, case variants and
                    // "MACCH.OPERATRICE". The local is named comporpietario.
                    default:
                        // Generic owner query constructed with true, so the PDF value is requested
                        // for any unmatched type.
                        DatiComproprietario comporpietario = new DatiComproprietario(targa, username, password, true);
                        // Error handling matches the named branches.
                        if (comporpietario.CodiceErrore != "")
                        {
                            infoVisura.CodiceErrore = comporpietario.CodiceErrore;
                            infoVisura.DescrizioneErrore = comporpietario.DescrizioneErrore;
                            Serilog.Log.Information($"{comporpietario.CodiceErrore}: {comporpietario.DescrizioneErrore}");
                            break;
                        }
                        // One-to-one owner copy from the generic lookup.
                        infoVisura.Cognome = comporpietario.Cognome;
                        infoVisura.Nome = comporpietario.Nome;
                        infoVisura.Sesso = comporpietario.Sesso;
                        infoVisura.DataNascita = comporpietario.DataNascita;
                        infoVisura.ComuneNascita = comporpietario.ComuneNascita;
                        infoVisura.ProvinciaNascita = comporpietario.ProvinciaNascita;
                        infoVisura.StatoNascita = comporpietario.StatoNascita;
                        infoVisura.CAPNascita = comporpietario.CAPNascita;
                        infoVisura.CodiceCatastaleNascita = comporpietario.CodiceCatastaleNascita;
                        infoVisura.LocalitaEsteraNascita = comporpietario.LocalitaEsteraNascita;
                        infoVisura.CodISTATNascita = comporpietario.CodISTATNascita;
                        infoVisura.CodiceFiscale = comporpietario.CodiceFiscale;
                        infoVisura.ComuneResidenza = comporpietario.ComuneResidenza;
                        infoVisura.ProvinciaResidenza = comporpietario.ProvinciaResidenza;
                        infoVisura.StatoResidenza = comporpietario.StatoResidenza;
                        infoVisura.CapResidenza = comporpietario.CapResidenza;
                        infoVisura.CodiceCatastaleResidenza = comporpietario.CodiceCatastaleResidenza;
                        infoVisura.LocalitaEsteraResidenza = comporpietario.LocalitaEsteraResidenza;
                        infoVisura.CodISTATResidenza = comporpietario.CodISTATResidenza;
                        infoVisura.IndirizzoResidenza = comporpietario.IndirizzoResidenza;
                        infoVisura.Marca = comporpietario.Marca;
                        infoVisura.Modello = comporpietario.Modello;
                        // PDF_Base64 from the generic lookup.
                        infoVisura.PDF_Base64 = comporpietario.PDF_Base64;
                        break;
                }
                // Returns owner data and PDF_Base64 only. Unlike RichiestaVisureMCTC there is no
                // licence enrichment, so the licence fields are never filled here.
                return infoVisura;
            }
            catch (Exception ex)
            {
                // Logs the message and stack trace in the same single-entry format as the first
                // method.
                Serilog.Log.Error(ex.Message + "\n\n" + ex.StackTrace);
                // Rethrows, so callers of the PDF request also see every exception.
                throw ex;
            }
        }
    }
}
