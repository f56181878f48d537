/*
 * Tests Common.MonthName on months inside and outside the year. Also tests
 * DropDownBuilder.Populate, which fills a DropDownList from an OrderedDictionary, and checks that
 * Populate does nothing when no control is set.
 */
using System.Collections.Specialized;
using System.Web.UI.WebControls;
using Catalytic.Framework;
using Catalytic.Framework.Web;
using Xunit;

namespace Catalytic.Framework.Tests
{
    public class FrameworkTests
    {
        [Fact]
        public void MonthNameGivesTheNameOrEmptyOutsideTheYear()
        {
            Assert.Equal("March", Common.MonthName(3));
            // 0 and 13 are the nearest values outside the range 1 to 12.
            Assert.Equal("", Common.MonthName(0));
            Assert.Equal("", Common.MonthName(13));
        }

        [Fact]
        public void PopulateFillsTheDropDownInOrderWithTextAndValue()
        {
            OrderedDictionary source = new OrderedDictionary();
            // "Zulu" comes before "Alpha" to show that items keep insertion order and are not
            // sorted. Keys become item text and values become item values.
            source.Add("Zulu", "26");
            source.Add("Alpha", "1");
            DropDownBuilder builder = new DropDownBuilder();
            builder.ListSource = source;
            builder.DropDownControl = new DropDownList();

            builder.Populate();

            Assert.Equal(2, builder.DropDownControl.Items.Count);
            Assert.Equal("Zulu", builder.DropDownControl.Items[0].Text);
            Assert.Equal("26", builder.DropDownControl.Items[0].Value);
            Assert.Equal("Alpha", builder.DropDownControl.Items[1].Text);
            Assert.Equal("1", builder.DropDownControl.Items[1].Value);
        }

        [Fact]
        public void PopulateWithNoControlDoesNothing()
        {
            DropDownBuilder builder = new DropDownBuilder();
            builder.ListSource = new OrderedDictionary();
            // With no control assigned, Populate is expected to return without throwing.
            builder.Populate();
            Assert.Null(builder.DropDownControl);
        }
    }
}
