using System.Windows.Forms;
using System.Xml;
using PelnoBex.BaseServices.UserControls;
using PelnoBex.BaseServices.WizardForm;
using Xunit;
using static Tests.WizardButtons;

namespace App.Tests
{
    public class BaseWizardTests
    {
        public class PageControl : CATBaseUserControl
        {
            public bool AllowNext;
            public int Saved;

            public PageControl(XmlNode node, BaseWizard wizard) : base(wizard)
            {
            }

            public override bool OnNextClick()
            {
                return AllowNext;
            }

            public override void SaveParameters()
            {
                Saved++;
            }
        }

        [Fact]
        public void NextWaitsForThePageFinishSavesEveryControlCancelNone()
        {
            string control = "<Control Type=\"" + typeof(PageControl).AssemblyQualifiedName + "\" />";
            XmlDocument definition = new XmlDocument();
            definition.LoadXml("<Wizard><Page Title=\"One\">" + control + "</Page><Page Title=\"Two\">" + control + "</Page></Wizard>");
            using (BaseWizard wizard = new BaseWizard(definition))
            {
                wizard.Show();
                PageControl first = (PageControl)wizard.Wizard.WizardPages[0].Controls[0];
                PageControl second = (PageControl)wizard.Wizard.WizardPages[1].Controls[0];

                FindButton(wizard, "Next >").PerformClick();
                Assert.Equal(0, wizard.Wizard.SelectedIndex);
                first.AllowNext = true;
                FindButton(wizard, "Next >").PerformClick();
                Assert.Equal(1, wizard.Wizard.SelectedIndex);

                FindButton(wizard, "Finish").PerformClick();
                Assert.Equal(DialogResult.OK, wizard.DialogResult);
                Assert.Equal(1, first.Saved);
                Assert.Equal(1, second.Saved);
            }
            using (BaseWizard wizard = new BaseWizard(definition))
            {
                wizard.Show();
                FindButton(wizard, "Cancel").PerformClick();
                Assert.Equal(DialogResult.Cancel, wizard.DialogResult);
                Assert.Equal(0, ((PageControl)wizard.Wizard.WizardPages[0].Controls[0]).Saved);
            }
        }
    }
}
