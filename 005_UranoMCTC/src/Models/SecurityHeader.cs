/*
 * Writes a WS-Security header that carries a UsernameToken with a user name and a plain-text
 * password. WCF calls OnWriteStartHeader to open wsse:Security, then OnWriteHeaderContents to fill
 * it, and closes the element itself. DatiPatente adds an instance to the outgoing headers inside
 * an OperationContextScope.
 */
using System;

namespace UranoMCTC.Models
{
    public class SecurityHeader : System.ServiceModel.Channels.MessageHeader
    {
        public string userName;
        public string password;
        public SecurityHeader(string userName, string password)
        {
            this.userName = userName;
            this.password = password;
        }

        public override string Name => "Security";
        public override string Namespace => "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd";

        protected override void OnWriteStartHeader(System.Xml.XmlDictionaryWriter writer, System.ServiceModel.Channels.MessageVersion messageVersion)
        {
            // Overridden so the element uses the fixed "wsse" prefix and declares it on itself,
            // instead of the default header start.
            writer.WriteStartElement("wsse", Name, Namespace);
            writer.WriteXmlnsAttribute("wsse", Namespace);
        }

        protected override void OnWriteHeaderContents(System.Xml.XmlDictionaryWriter writer, System.ServiceModel.Channels.MessageVersion messageVersion)
        {
            writer.WriteStartElement("wsse", "UsernameToken", Namespace);
            writer.WriteAttributeString("xmlns", "wsu", null, "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-utility-1.0.xsd");
            // The wsu:Id value is a fixed constant, so every message carries the same Id.
            writer.WriteAttributeString("wsu", "Id", "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-utility-1.0.xsd", "XWSSGID-1253605895203984534550");
            
            writer.WriteStartElement("wsse", "Username", Namespace);
            writer.WriteValue(userName);
            writer.WriteEndElement();
            writer.WriteStartElement("wsse", "Password", Namespace);
            // PasswordText marks the password as sent as-is, with no digest or nonce.
            writer.WriteAttributeString("Type", "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-username-token-profile-1.0#PasswordText");
            writer.WriteValue(password);
            writer.WriteEndElement();
            // This closes UsernameToken only; WCF closes the Security element after this method
            // returns.
            writer.WriteEndElement();
        }
    }
}
