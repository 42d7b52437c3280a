/*
 * Exception type carrying only a message, built on ApplicationException.
 */
using System;
using System.Security.Cryptography;

namespace DESFile
{
    public class CryptoHelpException : System.ApplicationException
    {
        public CryptoHelpException(string msg)
            : base(msg)
        {
        }
    }
}
