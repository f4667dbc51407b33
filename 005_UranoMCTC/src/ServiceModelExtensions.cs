using System.ServiceModel;

namespace UranoMCTC
{
    public static class ServiceModelExtensions
    {
        /// <summary>
        /// Closes the client's channel, or aborts it if it faulted: closing a faulted channel
        /// throws, and that error would take the place of the one that faulted it.
        /// </summary>
        public static void Chiudi(this ICommunicationObject client)
        {
            if (client.State == CommunicationState.Faulted)
                client.Abort();
            else
                client.Close();
        }
    }
}
