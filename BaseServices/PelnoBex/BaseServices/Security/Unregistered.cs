/*
 * A licence dialog built entirely in code, with a prompt, a key box, an answer label and Register
 * and Close buttons placed by fixed bounds in a 360 by 110 client area. Register passes the typed
 * key to LicenceService.Register and writes the yes or no outcome into the label. Close ends the
 * dialog with Cancel.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using LicenceServer;

namespace PelnoBex.BaseServices.Security
{
    /// <summary>
    /// The licence dialog: takes a licence key and asks the licence server to register it, showing
    /// its answer.
    /// </summary>
    public class Unregistered : Form
    {
        private readonly TextBox txtLicenceKey = new TextBox();
        private readonly Label lblAnswer = new Label();

        public Unregistered()
        {
            Text = "Unregistered";
            ClientSize = new Size(360, 110);
            StartPosition = FormStartPosition.CenterParent;
            Label prompt = new Label();
            prompt.Text = "Licence key:";
            prompt.SetBounds(8, 12, 90, 20);
            txtLicenceKey.Name = "txtLicenceKey";
            txtLicenceKey.SetBounds(100, 8, 250, 20);
            lblAnswer.Name = "lblAnswer";
            lblAnswer.SetBounds(8, 40, 342, 30);
            Button register = new Button();
            register.Text = "Register";
            register.SetBounds(270, 76, 80, 26);
            register.Click += new EventHandler(Register_Click);
            Button close = new Button();
            close.Text = "Close";
            close.SetBounds(184, 76, 80, 26);
            // When the form is shown modally, this closes it with Cancel without needing a click
            // handler.
            close.DialogResult = DialogResult.Cancel;
            Controls.AddRange(new Control[] { prompt, txtLicenceKey, lblAnswer, register, close });
            // Enter anywhere in the dialog clicks Register, and Escape clicks Close.
            AcceptButton = register;
            CancelButton = close;
        }

        private void Register_Click(object sender, EventArgs e)
        {
            // Register has no DialogResult, so the dialog stays open after either answer and
            // another key can be tried.
            lblAnswer.Text = LicenceService.Register(txtLicenceKey.Text) ? "The licence key is registered." : "The licence key was refused.";
        }
    }
}
