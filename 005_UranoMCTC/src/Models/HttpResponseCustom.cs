/*
 * Plain containers for an HTTP response body. HttpResponseCustom holds a status code, a payload, a
 * success flag, optional error details and an open dictionary of extra values.
 * HttpErrorResponseCustom carries an error message and stack trace.
 */
using System;
using System.Collections.Generic;


namespace UranoMCTC.Models
{
    /// <summary>
    /// ErrorMsg is typed object, so it can hold a plain string or a structured value.
    /// </summary>
    public class HttpErrorResponseCustom
    {
        private object _errorMsg;
        private string _stackTrace;

        public HttpErrorResponseCustom()
        {
            // Both values are set to null explicitly; this matches their default state.
            ErrorMsg = null;
            StackTrace = null;
        }

        public object ErrorMsg
        {
            get { return _errorMsg; }
            set { _errorMsg = value; }
        }

        public string StackTrace
        {
            get { return _stackTrace; }
            set { _stackTrace = value; }
        }
    }
    public class HttpResponseCustom
    {
        private int _statusCode;
        private Object _data;
        private bool _success;
        private HttpErrorResponseCustom _errObj;
        private Dictionary<string, Object> _otherData;

        /// <summary>
        /// Ottiene o imposta il codice di stato.
        /// </summary>
        public int StatusCode
        {
            get { return _statusCode; }
            set { _statusCode = value; }
        }

        /// <summary>
        /// Ottiene o imposta i dati.
        /// </summary>
        public Object Data
        {
            get { return _data; }
            set { _data = value; }
        }


        /// <summary>
        /// Ottiene o imposta se la richiesta ha avuto successo.
        /// </summary>
        public bool Success
        {
            get { return _success; }
            set { _success = value; }
        }

        /// <summary>
        /// Stays null until assigned, so readers must check it before use.
        /// </summary>
        public HttpErrorResponseCustom ErrObj
        {
            get { return _errObj; }
            set { _errObj = value; }
        }

        /// <summary>
        /// Starts null; a caller must assign a dictionary before adding entries.
        /// </summary>
        public Dictionary<string, Object> OtherData
        {
            get { return _otherData; }
            set { _otherData = value; }
        }
    }
}
