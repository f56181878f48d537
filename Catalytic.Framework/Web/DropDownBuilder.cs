/*
 * Fills a caller-assigned DropDownList by passing its item collection to the inherited ListBuilder
 * logic, so DropDownControl must be set before Populate is called.
 */
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

namespace Catalytic.Framework.Web
{
    public class DropDownBuilder : ListBuilder
    {
        public DropDownList DropDownControl;

        public DropDownBuilder()
        {
        }

        public void Populate() 
        {
            // With no control assigned, Populate silently does nothing rather than throwing.
            if (DropDownControl != null)
            {
                GetListItemCollection(DropDownControl.Items);
            }
        }
        
    }
}
