Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceGiove
    
    Partial Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event PagoPAControlloCreditoriCompleted As PagoPAControlloCreditoriCompletedEventHandler
        
        '''<remarks/>
        Public Event PagoPAControlloCreaAccertamentiCompleted As PagoPAControlloCreaAccertamentiCompletedEventHandler
        
        '''<remarks/>
        Public Event PagoPAControlloCreaAccertamentiXMLCompleted As PagoPAControlloCreaAccertamentiXMLCompletedEventHandler
        
        '''<remarks/>
        Public Event PagoPAReversaliCompleted As PagoPAReversaliCompletedEventHandler
        
        '''<remarks/>
        Public Event LeggiFileFatturaElettronicaCompleted As LeggiFileFatturaElettronicaCompletedEventHandler
        
        '''<remarks/>
        Public Event LeggiFileFatturaElettronicaSenzaMTCompleted As LeggiFileFatturaElettronicaSenzaMTCompletedEventHandler
        
        '''<remarks/>
        Public Event RichiamaAltraVideataCompleted As RichiamaAltraVideataCompletedEventHandler
        
        '''<remarks/>
        Public Event TestaDocFileApertoCompleted As TestaDocFileApertoCompletedEventHandler
        
        '''<remarks/>
        Public Event AggiornaDataAffidamentoCompleted As AggiornaDataAffidamentoCompletedEventHandler
        
        '''<remarks/>
        Public Event VisualizzaProtocolloEGISTOCompleted As VisualizzaProtocolloEGISTOCompletedEventHandler
        
        '''<remarks/>
        Public Event ImpostaRifiutoAccettazioneCompleted As ImpostaRifiutoAccettazioneCompletedEventHandler
        
        '''<remarks/>
        Public Event ImpostaProtocolloRifiutoAccettazioneCompleted As ImpostaProtocolloRifiutoAccettazioneCompletedEventHandler
        
        '''<remarks/>
        Public Event DownloadFileSuAmbienteLavoroTempCompleted As DownloadFileSuAmbienteLavoroTempCompletedEventHandler
        
        '''<remarks/>
        Public Event DownloadFileSuAmbienteLetturaTempCompleted As DownloadFileSuAmbienteLetturaTempCompletedEventHandler
        
        '''<remarks/>
        Public Event UploadFileSuAmbienteProtettoCompleted As UploadFileSuAmbienteProtettoCompletedEventHandler
        
        '''<remarks/>
        Public Event ImpostaStatoClientAvviatoCompleted As ImpostaStatoClientAvviatoCompletedEventHandler
        
        '''<remarks/>
        Public Event ImpostaStatoClientAvviato_INICompleted As ImpostaStatoClientAvviato_INICompletedEventHandler
        
        '''<remarks/>
        Public Event GetDocFileListCompleted As GetDocFileListCompletedEventHandler
        
        '''<remarks/>
        Public Event ImpostaStatoFirmatoDocumentoSiopePLUS_INICompleted As ImpostaStatoFirmatoDocumentoSiopePLUS_INICompletedEventHandler
        
    End Class
    
End Namespace
