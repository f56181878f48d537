// Stand-in for the Magic user-interface library, which is not served here: a wizard that shows one
// page at a time above a row of Back, Next, Finish and Cancel buttons.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Crownwood.Magic.Controls
{
    /// <summary>
    /// Back and Next move between the pages; a NextClick handler may refuse the move. Finish and
    /// Cancel only raise their events. The statuses that pages set hold, but showing the last page
    /// turns Finish on, so the user can always finish there.
    /// </summary>
    public class WizardControl : UserControl
    {
        public enum Status
        {
            Yes,
            No
        }

        public readonly List<WizardPage> WizardPages = new List<WizardPage>();

        public event EventHandler BackClick;
        public event CancelEventHandler NextClick;
        public event EventHandler FinishClick;
        public event EventHandler CancelClick;

        private readonly Label title = new Label();
        private readonly Panel pageArea = new Panel();
        private readonly Button back = new Button();
        private readonly Button next = new Button();
        private readonly Button finish = new Button();
        private readonly Button cancel = new Button();
        private int selectedIndex = -1;

        public WizardControl()
        {
            FlowLayoutPanel buttons = new FlowLayoutPanel();
            buttons.Dock = DockStyle.Bottom;
            buttons.FlowDirection = FlowDirection.RightToLeft;
            buttons.Height = 34;
            cancel.Text = "Cancel";
            finish.Text = "Finish";
            next.Text = "Next >";
            back.Text = "< Back";
            buttons.Controls.AddRange(new Control[] { cancel, finish, next, back });
            title.Dock = DockStyle.Top;
            title.Height = 30;
            title.Font = new Font(Font, FontStyle.Bold);
            pageArea.Dock = DockStyle.Fill;
            Controls.Add(pageArea);
            Controls.Add(title);
            Controls.Add(buttons);

            back.Click += delegate { OnBack(); };
            next.Click += delegate { OnNext(); };
            finish.Click += delegate { if (FinishClick != null) FinishClick(this, EventArgs.Empty); };
            cancel.Click += delegate { if (CancelClick != null) CancelClick(this, EventArgs.Empty); };
        }

        /// <summary>
        /// The page shown; -1 before the first page is shown.
        /// </summary>
        public int SelectedIndex
        {
            get { return selectedIndex; }
            set
            {
                selectedIndex = value;
                pageArea.Controls.Clear();
                WizardPage page = WizardPages[value];
                page.Dock = DockStyle.Fill;
                pageArea.Controls.Add(page);
                title.Text = page.Title;
                if (value == WizardPages.Count - 1)
                {
                    finish.Enabled = true;
                }
            }
        }

        public Status EnableBackButton
        {
            get { return back.Enabled ? Status.Yes : Status.No; }
            set { back.Enabled = value == Status.Yes; }
        }

        public Status EnableNextButton
        {
            get { return next.Enabled ? Status.Yes : Status.No; }
            set { next.Enabled = value == Status.Yes; }
        }

        public Status EnableFinishButton
        {
            get { return finish.Enabled ? Status.Yes : Status.No; }
            set { finish.Enabled = value == Status.Yes; }
        }

        public Status EnableCancelButton
        {
            get { return cancel.Enabled ? Status.Yes : Status.No; }
            set { cancel.Enabled = value == Status.Yes; }
        }

        private void OnBack()
        {
            if (BackClick != null)
            {
                BackClick(this, EventArgs.Empty);
            }
            if (selectedIndex > 0)
            {
                SelectedIndex = selectedIndex - 1;
            }
        }

        private void OnNext()
        {
            CancelEventArgs e = new CancelEventArgs();
            if (NextClick != null)
            {
                NextClick(this, e);
            }
            if (!e.Cancel && selectedIndex < WizardPages.Count - 1)
            {
                SelectedIndex = selectedIndex + 1;
            }
        }
    }
}
