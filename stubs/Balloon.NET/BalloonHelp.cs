// Stand-in for the Balloon.NET library, which is not served here: a help balloon, a small window
// that shows a caption and a text beside a control and closes by itself after a while.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Balloon.NET
{
    /// <summary>
    /// ShowBalloon opens the balloon just below the control; with EnableTimeout it closes after
    /// Timeout milliseconds, else at a click on it.
    /// </summary>
    public class BalloonHelp : Form
    {
        private readonly Label caption = new Label();
        private readonly Label content = new Label();

        public BalloonHelp()
        {
            FormBorderStyle = FormBorderStyle.FixedToolWindow;
            ShowInTaskbar = false;
            StartPosition = FormStartPosition.Manual;
            ClientSize = new Size(260, 90);
            caption.Dock = DockStyle.Top;
            caption.Font = new Font(Font, FontStyle.Bold);
            content.Dock = DockStyle.Fill;
            Controls.Add(content);
            Controls.Add(caption);
            content.Click += delegate { Close(); };
            Timeout = 5000;
        }

        public bool EnableTimeout { get; set; }

        public int Timeout { get; set; }

        public string Caption
        {
            get { return caption.Text; }
            set { caption.Text = value; Text = value; }
        }

        public string Content
        {
            get { return content.Text; }
            set { content.Text = value; }
        }

        public void ShowBalloon(Control anchor)
        {
            Location = anchor.PointToScreen(new Point(0, anchor.Height));
            if (EnableTimeout)
            {
                Timer timer = new Timer();
                timer.Interval = Timeout;
                timer.Tick += delegate { timer.Dispose(); Close(); };
                timer.Start();
            }
            Show();
        }
    }
}
