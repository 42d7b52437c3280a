// Stand-in for the web reference "UpdateReference" (the generated SOAP proxy of the update web
// service, not in the repo): a SOAP 1.1 client for the calls ClientForm makes. The address is set
// from the ServerIP setting (UpdateControl.InitWebServiceProxy); the proxy has none of its own.
using System;
using System.Web.Services;
using System.Web.Services.Description;
using System.Web.Services.Protocols;
using System.Xml.Serialization;

namespace ClientForm.UpdateReference
{
    [WebServiceBinding(Name = "UpdateServiceSoap", Namespace = UpdateService.Namespace)]
    public class UpdateService : SoapHttpClientProtocol
    {
        public const string Namespace = "http://tempuri.org/";

        public CredentialSoapHeader CredentialSoapHeaderValue;

        [SoapHeader("CredentialSoapHeaderValue")]
        [SoapDocumentMethod(Namespace + "ShouldUpdate", RequestNamespace = Namespace, ResponseNamespace = Namespace, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public bool ShouldUpdate(DateTime time, string xmlName)
        {
            return (bool)Invoke("ShouldUpdate", new object[] { time, xmlName })[0];
        }

        [SoapHeader("CredentialSoapHeaderValue")]
        [SoapDocumentMethod(Namespace + "GetUpdateInfo", RequestNamespace = Namespace, ResponseNamespace = Namespace, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public string GetUpdateInfo(DateTime time, string xmlName)
        {
            return (string)Invoke("GetUpdateInfo", new object[] { time, xmlName })[0];
        }

        [SoapHeader("CredentialSoapHeaderValue")]
        [SoapDocumentMethod(Namespace + "HaveUserInfo", RequestNamespace = Namespace, ResponseNamespace = Namespace, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public bool HaveUserInfo(string dogNum)
        {
            return (bool)Invoke("HaveUserInfo", new object[] { dogNum })[0];
        }

        [SoapHeader("CredentialSoapHeaderValue")]
        [SoapDocumentMethod(Namespace + "SaveUserInfo", RequestNamespace = Namespace, ResponseNamespace = Namespace, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public bool SaveUserInfo(string dogNum, ClientUserInfo user)
        {
            return (bool)Invoke("SaveUserInfo", new object[] { dogNum, user })[0];
        }
    }

    /// <summary>The service's credential header: 001's CredentialSoapHeader, sent as the element
    /// CredentialSoapHeader of the service's namespace (the type name differs from the base's, as
    /// the XML serializer needs).</summary>
    [XmlType("ClientCredentialSoapHeader", Namespace = UpdateService.Namespace)]
    [XmlRoot("CredentialSoapHeader", Namespace = UpdateService.Namespace, IsNullable = false)]
    public class CredentialSoapHeader : AutoUpdate.UpdateCommon.CredentialSoapHeader
    {
    }

    /// <summary>User details collected for a dongle number.</summary>
    [XmlType(Namespace = UpdateService.Namespace)]
    public class ClientUserInfo
    {
        public string UserName;
        public string UserNameSM;
        public string Department;
        public string DepartmentSM;
        public string Address;
        public string Phone;
        public string Telephone;
        public string Email;
        public string VerifyType;
        public string SoftwareType;
        public string Date;
    }
}
