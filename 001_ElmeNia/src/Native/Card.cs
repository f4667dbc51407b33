/*
 * Reads every certificate from a smart card through a PKCS#11 library and checks it against a
 * wanted subject name and serial number. It also verifies detached PKCS#7 signatures over a file.
 * Both card checks call CardCertificates, which loads the library and walks every slot again on
 * each call. They then call FitsCertificate, which also copies the matched name and serial back
 * into the caller's buffers. Errors raised by PKCS#11 are passed to dmtResult, and any other
 * failure becomes -13.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;
using System.Security.Cryptography;
using System.Security.Cryptography.Pkcs;
using System.Security.Cryptography.X509Certificates;
using System.Xml;
using Net.Pkcs11Interop.Common;
using Net.Pkcs11Interop.HighLevelAPI;

namespace ElmeNia
{
    // Certificates on the card (through the card's PKCS#11 library) and detached signatures.
    internal unsafe partial class Module1
    {
        // The certificates of each slot holding a token, in the card's order.
        private static List<KeyValuePair<ulong, X509Certificate2>> CardCertificates(string libraryPath)
        {
            // Each entry pairs a certificate with the slot it came from, so callers can index
            // either across all slots or within one slot.
            var certificates = new List<KeyValuePair<ulong, X509Certificate2>>();
            var factories = new Pkcs11InteropFactories();
            // The library and each session are disposed by their using blocks, so only the decoded
            // certificates outlive the call.
            using (IPkcs11Library library = factories.Pkcs11LibraryFactory.LoadPkcs11Library(factories, libraryPath, AppType.MultiThreaded))
            {
                foreach (ISlot slot in library.GetSlotList(SlotsType.WithTokenPresent))
                    using (ISession session = slot.OpenSession(SessionType.ReadOnly))
                    {
                        // Only objects whose class is certificate are searched; keys and other
                        // token objects are skipped.
                        var template = new List<IObjectAttribute> { factories.ObjectAttributeFactory.Create(CKA.CKA_CLASS, CKO.CKO_CERTIFICATE) };
                        foreach (IObjectHandle handle in session.FindAllObjects(template))
                        {
                            // CKA_VALUE holds the certificate's DER encoding. A malformed value
                            // throws in the X509Certificate2 constructor and ends the whole read.
                            byte[] der = session.GetAttributeValue(handle, new List<CKA> { CKA.CKA_VALUE })[0].GetValueAsByteArray();
                            certificates.Add(new KeyValuePair<ulong, X509Certificate2>(slot.SlotId, new X509Certificate2(der)));
                        }
                    }
            }
            return certificates;
        }

        // A certificate fits when the name (subject common name) and the serial number, where given, are its own.
        // It then writes both into the buffers.
        private static bool FitsCertificate(X509Certificate2 certificate, sbyte* name, sbyte* serial)
        {
            string commonName = certificate.GetNameInfo(X509NameType.SimpleName, false);
            // A null pointer or an empty string means no filter, so with both empty the first
            // certificate fits.
            string wantedName = name == null ? "" : new string(name), wantedSerial = serial == null ? "" : new string(serial);
            if (wantedName.Length > 0 && !string.Equals(wantedName, commonName, StringComparison.OrdinalIgnoreCase)) return false;
            if (wantedSerial.Length > 0 && !string.Equals(wantedSerial, certificate.SerialNumber, StringComparison.OrdinalIgnoreCase)) return false;
            // On a match the buffers are overwritten with the certificate's own values, so a
            // caller that passed an empty name learns it. Each buffer must have room for the full
            // value and its terminator, because the copy is unbounded.
            WriteAnsi(name, commonName);
            WriteAnsi(serial, certificate.SerialNumber);
            return true;
        }

        private static void WriteAnsi(sbyte* buffer, string value)
        {
            if (buffer == null) return;
            // The string is converted to the system ANSI code page in unmanaged memory, copied
            // with its terminator, and the temporary block is freed at once.
            IntPtr text = Marshal.StringToHGlobalAnsi(value);
            strcpy(buffer, (sbyte*)text);
            Marshal.FreeHGlobal(text);
        }

        // The index of the first fitting certificate on the card, -1 when none fits; a card error as dmtResult gives it.
        internal static int CheckCertNamePresentOnSmartCard(sbyte* szCspLibraryPath, sbyte* szCertificateName, sbyte* szCertificateSerialNumber)
        {
            try
            {
                // The returned index counts certificates across all slots in the order of
                // CardCertificates, not within one slot.
                List<KeyValuePair<ulong, X509Certificate2>> certificates = CardCertificates(new string(szCspLibraryPath));
                for (int i = 0; i < certificates.Count; i++)
                    if (FitsCertificate(certificates[i].Value, szCertificateName, szCertificateSerialNumber)) return i;
                return -1;
            }
            catch (Pkcs11Exception e) { return dmtResult((int)e.RV); }
            catch (Exception) { return -13; }
        }

        // 0 when certificate iCertIndex of slot islotId fits, else -1; a card error as dmtResult gives it.
        internal static int CheckNameandSNOnSmartCard(sbyte* szCspLibraryPath, int islotId, int iCertIndex, sbyte* szCertificateName, sbyte* szCertificateSerialNumber)
        {
            try
            {
                // Here the index counts within slot islotId only: if slot 3 holds A and B after
                // slot 1's three certificates, iCertIndex 1 selects B. A negative islotId becomes
                // a huge ulong that matches no slot.
                List<X509Certificate2> inSlot = CardCertificates(new string(szCspLibraryPath))
                    .FindAll(c => c.Key == (ulong)islotId).ConvertAll(c => c.Value);
                if (iCertIndex < 0 || iCertIndex >= inSlot.Count) return -1;
                return FitsCertificate(inSlot[iCertIndex], szCertificateName, szCertificateSerialNumber) ? 0 : -1;
            }
            catch (Pkcs11Exception e) { return dmtResult((int)e.RV); }
            catch (Exception) { return -13; }
        }

        internal static int dmtVerifySignedFileDetachedSign_NormalFile(int hDmt, sbyte* szOriginalFileName, sbyte* szSignFileName, uint dwIndex, sbyte* outCertificateFile, sbyte* outXMLCertificateFileInfo)
        {
            return VerifyDetachedSign(szOriginalFileName, szSignFileName, dwIndex, outCertificateFile, outXMLCertificateFileInfo);
        }

        // The content is read whole here too.
        internal static int dmtVerifySignedFileDetachedSign_LargeFile(int hDmt, sbyte* szOriginalFileName, sbyte* szSignFileName, uint dwIndex, sbyte* outCertificateFile, sbyte* outXMLCertificateFileInfo)
        {
            return VerifyDetachedSign(szOriginalFileName, szSignFileName, dwIndex, outCertificateFile, outXMLCertificateFileInfo);
        }

        // Checks signer dwIndex of a detached PKCS#7 signature (DER or Base64) over the original file,
        // and writes the signer's certificate (DER) and its information (XML) where asked.
        private static int VerifyDetachedSign(sbyte* szOriginalFileName, sbyte* szSignFileName, uint dwIndex, sbyte* outCertificateFile, sbyte* outXMLCertificateFileInfo)
        {
            try
            {
                byte[] signature = File.ReadAllBytes(new string(szSignFileName));
                // Pinning gives CheckBase64 a pointer into the array. The length test keeps an
                // empty file away from it, because fixed on an empty array yields a null pointer.
                fixed (byte* p = signature)
                    if (signature.Length > 0 && CheckBase64(p, (uint)signature.Length))
                        signature = Convert.FromBase64String(System.Text.Encoding.ASCII.GetString(signature).TrimEnd('\0'));
                // With detached set to true, the original file supplies the signed content, and
                // the signature file carries only the signer data.
                var cms = new SignedCms(new ContentInfo(File.ReadAllBytes(new string(szOriginalFileName))), true);
                cms.Decode(signature);
                // An index past the last signer returns -2, the same code as a file error.
                if (dwIndex >= (uint)cms.SignerInfos.Count) return -2;
                SignerInfo signer = cms.SignerInfos[(int)dwIndex];
                // With true, only the signature over the content is verified and no certificate
                // chain is built. A failing check throws CryptographicException, which ends in
                // -13.
                signer.CheckSignature(true);
                X509Certificate2 certificate = signer.Certificate;
                if (outCertificateFile != null && strlen(outCertificateFile) > 0)
                    File.WriteAllBytes(new string(outCertificateFile), certificate.RawData);
                if (outXMLCertificateFileInfo != null && strlen(outXMLCertificateFileInfo) > 0)
                {
                    var info = new XmlDocument();
                    XmlElement root = info.CreateElement("CertificateInfo");
                    info.AppendChild(root);
                    // Each pair is an element name and its text under the root. The dates use the
                    // sortable "s" pattern yyyy-MM-ddTHH:mm:ss.
                    foreach (var item in new[] { new[] { "Subject", certificate.Subject }, new[] { "Issuer", certificate.Issuer },
                        new[] { "SerialNumber", certificate.SerialNumber }, new[] { "NotBefore", certificate.NotBefore.ToString("s") },
                        new[] { "NotAfter", certificate.NotAfter.ToString("s") } })
                        root.AppendChild(info.CreateElement(item[0])).InnerText = item[1];
                    info.Save(new string(outXMLCertificateFileInfo));
                }
                return 0;
            }
            catch (CryptographicException) { return -13; }
            catch (IOException) { return -2; }
        }
    }
}
