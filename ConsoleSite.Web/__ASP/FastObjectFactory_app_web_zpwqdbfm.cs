/*
 * Contains three private static methods, each of which creates a new instance of one user-control
 * class and returns it typed as object. The empty private constructor keeps code outside the class
 * from creating the factory itself.
 */
using System.Web;
using System.Web.DynamicData;
using System.Web.Profile;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

namespace __ASP {
    /// <summary>
    ///FastObjectFactory_app_web_zpwqdbfm 的类
    ///</summary>
    internal class FastObjectFactory_app_web_zpwqdbfm {

        /// <summary>
        /// Private and empty, so the class can only be used through its static methods.
        /// </summary>
        private FastObjectFactory_app_web_zpwqdbfm() {
        }

        /// <summary>
        ///Create_ASP_usercontrols_folder_options_ascx 方法。
        ///</summary>
        private static object Create_ASP_usercontrols_folder_options_ascx() {
            return new global::ASP.usercontrols_folder_options_ascx();
        }

        /// <summary>
        ///Create_ASP_usercontrols_folder_builder_ascx 方法。
        ///</summary>
        private static object Create_ASP_usercontrols_folder_builder_ascx() {
            return new global::ASP.usercontrols_folder_builder_ascx();
        }

        /// <summary>
        ///Create_ASP_usercontrols_tix_parser_ascx 方法。
        ///</summary>
        private static object Create_ASP_usercontrols_tix_parser_ascx() {
            // This creates the tix-parser control, and its constructor loads that type's string
            // resource the first time it runs.
            return new global::ASP.usercontrols_tix_parser_ascx();
        }
    }
}
