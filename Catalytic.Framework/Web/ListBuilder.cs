using System.Collections;
using System.Web.UI.WebControls;

namespace Catalytic.Framework.Web
{
    /// <summary>
    /// Holds the list source, text against value, that a builder turns into list items.
    /// </summary>
    public class ListBuilder
    {
        public IDictionary ListSource;

        public ListBuilder()
        {
        }

        public void GetListItemCollection(ListItemCollection items)
        {
            foreach (DictionaryEntry entry in ListSource)
            {
                items.Add(new ListItem(entry.Key.ToString(), entry.Value.ToString()));
            }
        }
    }
}
