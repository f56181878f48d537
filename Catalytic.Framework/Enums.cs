/*
 * Groups three nested two-value enums, each member given an explicit value of 0 or 1, for choosing
 * add or update mode, grid style and connection type.
 */
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;


namespace Catalytic.Framework
{
    public class Enums
    {
        public Enums()
        {
        }

        /// <summary>
        /// AddMode is 0, which is also the default value of an unset field of this type.
        /// </summary>
        public enum AddUpdateMode
        {
            AddMode = 0,
            UpdateMode = 1
        }

        public enum GridStyle
        {
            Images = 0,
            TextLinks = 1
        }

        public enum ConnectionType
        {
            OLEDB = 0,
            SQLCLIENT = 1
        }

    }
}
