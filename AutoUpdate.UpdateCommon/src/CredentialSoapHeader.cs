/*
 * Carries a user name and password as a SOAP header, so a web service call can send them alongside
 * its message body. Both values are plain strings held in private fields.
 */
namespace AutoUpdate.UpdateCommon

{
    using System.Web.Services.Protocols;

    /// <summary>
    /// CredentialSoapHeader 的摘要说明
    /// </summary>
    public class CredentialSoapHeader : SoapHeader
    {
        private string _userName;
        private string _userPassword;

        public string UserName
        {
            get { return this._userName; }
            set { this._userName = value; }
        }

        public string Password
        {
            get { return this._userPassword; }
            set { this._userPassword = value; }
        }
    }
}
