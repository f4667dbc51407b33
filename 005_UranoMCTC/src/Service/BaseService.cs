namespace UranoMCTC.Service
{
    /// <summary>
    /// Base of the Web API services: the address (ending with a slash) and the Bearer token that
    /// the login gave.
    /// </summary>
    class BaseService
    {
        public BaseService(string urlstr, string tkn)
        {
            Url = urlstr;
            Token = tkn;
        }

        public BaseService(string urlstr, object obj, string tkn) : this(urlstr, tkn)
        {
            Obj = obj;
        }

        protected string Url { get; set; }
        protected string Token { get; set; }
        protected object Obj { get; set; }
    }
}
