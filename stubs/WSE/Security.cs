// Stand-in for Web Services Enhancements 2.0, the SOAP message security of the signed-token login
// (authentication type 4). It is a sign-in service's library and is not rebuilt: no WS-Security
// header is read, so a request carries no security elements and no signed token is ever found.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Security.Principal;
using Microsoft.Web.Services2.Security;
using Microsoft.Web.Services2.Security.Tokens;

namespace Microsoft.Web.Services2
{
    public class SoapContext
    {
        private readonly Security.Security security = new Security.Security();

        public Security.Security Security
        {
            get { return security; }
        }
    }

    public static class RequestSoapContext
    {
        /// <summary>The current request's security context, always without elements here.</summary>
        public static SoapContext Current
        {
            get { return new SoapContext(); }
        }
    }
}

namespace Microsoft.Web.Services2.Security
{
    public interface ISecurityElement
    {
    }

    public class SecurityElementCollection : IEnumerable
    {
        private readonly List<ISecurityElement> elements = new List<ISecurityElement>();

        public IEnumerator GetEnumerator()
        {
            return elements.GetEnumerator();
        }

        public override string ToString()
        {
            return elements.Count + " element(s)";
        }
    }

    public class Security
    {
        private readonly SecurityElementCollection elements = new SecurityElementCollection();

        public SecurityElementCollection Elements
        {
            get { return elements; }
        }
    }

    [Flags]
    public enum SignatureOptions
    {
        IncludeNone = 0,
        IncludeSoapBody = 1
    }

    public class MessageSignature : ISecurityElement
    {
        public SignatureOptions SignatureOptions { get; set; }
        public SecurityToken SigningToken { get; set; }
    }
}

namespace Microsoft.Web.Services2.Security.Tokens
{
    public abstract class SecurityToken
    {
        public IPrincipal Principal { get; protected set; }
    }

    public class UsernameToken : SecurityToken
    {
    }

    public class KerberosToken : SecurityToken
    {
    }
}
