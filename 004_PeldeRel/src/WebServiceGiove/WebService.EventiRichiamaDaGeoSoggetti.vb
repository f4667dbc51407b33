Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceGiove
    
    Partial Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event RichiamaDaGeoSoggettiCompleted As RichiamaDaGeoSoggettiCompletedEventHandler
        
        '''<remarks/>
        Public Event ElencoCertificatoSiopePLUS_INICompleted As ElencoCertificatoSiopePLUS_INICompletedEventHandler
        
        '''<remarks/>
        Public Event LiquidazioneChiusaCompleted As LiquidazioneChiusaCompletedEventHandler
        
        '''<remarks/>
        Public Event LiquidazioneEliminabileCompleted As LiquidazioneEliminabileCompletedEventHandler
        
        '''<remarks/>
        Public Event EliminaLiquidazioneCompleted As EliminaLiquidazioneCompletedEventHandler
        
        '''<remarks/>
        Public Event AnnullaImpegnoAccertamentoCompleted As AnnullaImpegnoAccertamentoCompletedEventHandler
        
        '''<remarks/>
        Public Event ImpostaDataFirmaLiquidazioneCompleted As ImpostaDataFirmaLiquidazioneCompletedEventHandler
        
        '''<remarks/>
        Public Event ElencoCreditoriCompleted As ElencoCreditoriCompletedEventHandler
        
        '''<remarks/>
        Public Event ImpostaEsecutivitàMovimentiCompleted As ImpostaEsecutivitàMovimentiCompletedEventHandler
        
        '''<remarks/>
        Public Event ImpostaEsecutivitàMovimentiDataAttestazioneCompleted As ImpostaEsecutivitàMovimentiDataAttestazioneCompletedEventHandler
        
        '''<remarks/>
        Public Event ElencoAreeGestioneCompleted As ElencoAreeGestioneCompletedEventHandler
        
        '''<remarks/>
        Public Event CastellettoVenereCompleted As CastellettoVenereCompletedEventHandler
        
        '''<remarks/>
        Public Event ElencoProvvedimentiCompleted As ElencoProvvedimentiCompletedEventHandler
        
        '''<remarks/>
        Public Event ControllaAbilitazioniTokenBDAPCompleted As ControllaAbilitazioniTokenBDAPCompletedEventHandler
        
        '''<remarks/>
        Public Event ControllaAbilitazioniTokenCALLISTOCompleted As ControllaAbilitazioniTokenCALLISTOCompletedEventHandler
        
    End Class
    
End Namespace
