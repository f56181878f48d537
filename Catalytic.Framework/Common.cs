/*
 * Converts a month number into its full month name, returning an empty string for any number
 * outside 1 to 12.
 */
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

using System.Globalization;


namespace Catalytic.Framework
{
    public class Common
    {
        public static string MonthName(int theMonth)
        {
            string strMonth = "";
            // Valid range is 1 to 12; zero, negatives and 13 or more skip the lookup and yield "".
            if (theMonth > 0 && theMonth < 13)
            {
                DateTimeFormatInfo dtf = new DateTimeFormatInfo();
                // MonthNames is zero-based, so month 3 reads index 2, "March", from the
                // culture-independent names of a new DateTimeFormatInfo.
                strMonth = dtf.MonthNames[(theMonth - 1)];
            }
            return strMonth;
        }

    }
}
