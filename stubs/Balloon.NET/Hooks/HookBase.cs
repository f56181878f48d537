// Stand-in for the Balloon.NET library, which is not served here: the base of a hook whose callback
// a listener turns into an event of its parent.
using System;

namespace Balloon.NET.Hooks
{
    /// <summary>
    /// A hook; each callback goes to InvokeHookEvent, which the listener overrides.
    /// </summary>
    public abstract class HookBase
    {
        public HookManager Parent { get; set; }

        protected abstract void InvokeHookEvent(int code, IntPtr wparam, IntPtr lparam);
    }
}
