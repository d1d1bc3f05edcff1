// Stand-in for the Active Directory behind the membership provider named "MembershipProvider"
// (Mono's ActiveDirectoryMembershipProvider is not implemented). Its directory is an XML file,
// named by the provider's "directoryFile" setting (~/ is the site's folder):
//   <directory><user name="jsmith" password="..." email="jsmith@valrabex.test" /></directory>
// A user name may come with its domain, as "name@domain" or "DOMAIN\name".
using System;
using System.Collections.Specialized;
using System.Linq;
using System.Web;
using System.Web.Hosting;
using System.Web.Security;
using System.Xml.Linq;

namespace DirectoryStandIn
{
    public class DirectoryMembershipProvider : MembershipProvider
    {
        private string directoryFile;

        public override void Initialize(string name, NameValueCollection config)
        {
            // Settings other than directoryFile are ignored here, whereas the real provider
            // requires a connectionStringName and throws on unknown attributes.
            base.Initialize(name, new NameValueCollection());
            string file = config["directoryFile"] ?? "~/App_Data/Directory.xml";
            directoryFile = file.StartsWith("~/") && HostingEnvironment.IsHosted ? HostingEnvironment.MapPath(file) : file;
        }

        private XElement[] Users()
        {
            return XDocument.Load(directoryFile).Root.Elements("user").ToArray();
        }

        private static string Bare(string userName)
        {
            userName = userName ?? "";
            int at = userName.IndexOf('@');
            int slash = userName.IndexOf('\\');
            return at >= 0 ? userName.Substring(0, at) : slash >= 0 ? userName.Substring(slash + 1) : userName;
        }

        public override bool ValidateUser(string username, string password)
        {
            return Users().Any(u => string.Equals((string)u.Attribute("name"), Bare(username), StringComparison.OrdinalIgnoreCase)
                && (string)u.Attribute("password") == password && !string.IsNullOrEmpty(password));
        }

        public override MembershipUserCollection GetAllUsers(int pageIndex, int pageSize, out int totalRecords)
        {
            XElement[] users = Users();
            totalRecords = users.Length;
            MembershipUserCollection page = new MembershipUserCollection();
            // A negative page index or a page size below 1 gives a short or empty page here,
            // instead of the ArgumentException the real provider throws.
            foreach (XElement user in users.Skip(pageIndex * pageSize).Take(pageSize))
            {
                string name = (string)user.Attribute("name");
                // ProviderUserKey is the plain name here, whereas the real provider gives the
                // user's SecurityIdentifier; every date is MinValue.
                page.Add(new MembershipUser(Name, name, name, (string)user.Attribute("email"), "", "", true, false,
                    DateTime.MinValue, DateTime.MinValue, DateTime.MinValue, DateTime.MinValue, DateTime.MinValue));
            }
            return page;
        }

        // The console calls only the two members above; a directory is not written from here.
        public override string ApplicationName { get; set; }
        public override bool EnablePasswordReset { get { return false; } }
        public override bool EnablePasswordRetrieval { get { return false; } }
        public override int MaxInvalidPasswordAttempts { get { return 0; } }
        public override int MinRequiredNonAlphanumericCharacters { get { return 0; } }
        public override int MinRequiredPasswordLength { get { return 0; } }
        public override int PasswordAttemptWindow { get { return 0; } }
        public override MembershipPasswordFormat PasswordFormat { get { return MembershipPasswordFormat.Clear; } }
        public override string PasswordStrengthRegularExpression { get { return ""; } }
        public override bool RequiresQuestionAndAnswer { get { return false; } }
        public override bool RequiresUniqueEmail { get { return false; } }
        public override bool ChangePassword(string username, string oldPassword, string newPassword) { throw new NotSupportedException(); }
        public override bool ChangePasswordQuestionAndAnswer(string username, string password, string newPasswordQuestion, string newPasswordAnswer) { throw new NotSupportedException(); }
        public override MembershipUser CreateUser(string username, string password, string email, string passwordQuestion, string passwordAnswer, bool isApproved, object providerUserKey, out MembershipCreateStatus status) { throw new NotSupportedException(); }
        public override bool DeleteUser(string username, bool deleteAllRelatedData) { throw new NotSupportedException(); }
        public override MembershipUserCollection FindUsersByEmail(string emailToMatch, int pageIndex, int pageSize, out int totalRecords) { throw new NotSupportedException(); }
        public override MembershipUserCollection FindUsersByName(string usernameToMatch, int pageIndex, int pageSize, out int totalRecords) { throw new NotSupportedException(); }
        public override int GetNumberOfUsersOnline() { throw new NotSupportedException(); }
        public override string GetPassword(string username, string answer) { throw new NotSupportedException(); }
        public override MembershipUser GetUser(string username, bool userIsOnline) { throw new NotSupportedException(); }
        public override MembershipUser GetUser(object providerUserKey, bool userIsOnline) { throw new NotSupportedException(); }
        public override string GetUserNameByEmail(string email) { throw new NotSupportedException(); }
        public override string ResetPassword(string username, string answer) { throw new NotSupportedException(); }
        public override bool UnlockUser(string userName) { throw new NotSupportedException(); }
        public override void UpdateUser(MembershipUser user) { throw new NotSupportedException(); }
    }
}
