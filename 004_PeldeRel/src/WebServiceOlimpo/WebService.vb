' A SOAP-over-HTTP client proxy that takes its request, URL and credential handling from
' SoapHttpClientProtocol. This part only declares one completion event per remote operation, and
' each event has its own handler delegate type so subscribers get arguments specific to that
' operation. Option Strict Off allows late binding and implicit narrowing conversions anywhere in
' the class.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceOlimpo

    Partial Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each event is an instance member, so a handler attached here belongs to this one proxy
        ''' object and not to other instances; attach it before starting the matching call.
        ''' </summary>
        Public Event SetDettagliFileApertoCompleted As SetDettagliFileApertoCompletedEventHandler

        Public Event OrdinaFileCompleted As OrdinaFileCompletedEventHandler

        Public Event GetOlimpoDocumentiParamCompleted As GetOlimpoDocumentiParamCompletedEventHandler

        Public Event GetFigliFascDigitaliCompleted As GetFigliFascDigitaliCompletedEventHandler

        Public Event GetDocCollegatiFascDigitaliCompleted As GetDocCollegatiFascDigitaliCompletedEventHandler

        Public Event NuovaEMailCompleted As NuovaEMailCompletedEventHandler

        Public Event ProtocollaSuEgistoCompleted As ProtocollaSuEgistoCompletedEventHandler

        Public Event ArchiviaFileSuOlimpoPerConservazCompleted As ArchiviaFileSuOlimpoPerConservazCompletedEventHandler

        Public Event ScriviLottoArchiviazioneCompleted As ScriviLottoArchiviazioneCompletedEventHandler

        Public Event TestaFunzionamentoCompleted As TestaFunzionamentoCompletedEventHandler

        Public Event CreaPdfCompleted As CreaPdfCompletedEventHandler

        Public Event AggiornaCampiCompleted As AggiornaCampiCompletedEventHandler

        Public Event ProtocollaCompleted As ProtocollaCompletedEventHandler

        Public Event RinominaFileOlimpoCompleted As RinominaFileOlimpoCompletedEventHandler

        Public Event ImpostaStatoClientAvviatoCompleted As ImpostaStatoClientAvviatoCompletedEventHandler

        Public Event ElencoFascicoliDigitaliCompleted As ElencoFascicoliDigitaliCompletedEventHandler

        Public Event DammiIDDocFileCollegatoADocFileCompleted As DammiIDDocFileCollegatoADocFileCompletedEventHandler

        Public Event AggiungiDocFileEsistenteADocumentoCompleted As AggiungiDocFileEsistenteADocumentoCompletedEventHandler

        Public Event GeneraLettereDestinatariSingoliCompleted As GeneraLettereDestinatariSingoliCompletedEventHandler

        ''' <summary>
        ''' Handlers attached with AddHandler stay referenced by the proxy until RemoveHandler is
        ''' called, so a long-lived proxy keeps its subscribers alive.
        ''' </summary>
        Public Event ArchiviaSuOlimpoCompleted As ArchiviaSuOlimpoCompletedEventHandler
    End Class

End Namespace
