// Stand-in for the Balloon.NET library, which is not served here: the values of one keyboard
// callback.
using System;

namespace Balloon.NET.Hooks
{
    /// <summary>
    /// The message and key data of one keyboard callback.
    /// </summary>
    public class KeyBoardHookEventArgs : EventArgs
    {
        public KeyBoardHookEventArgs(IntPtr wparam, IntPtr lparam)
        {
            WParam = wparam;
            LParam = lparam;
        }

        public IntPtr WParam { get; private set; }

        public IntPtr LParam { get; private set; }
    }
}
