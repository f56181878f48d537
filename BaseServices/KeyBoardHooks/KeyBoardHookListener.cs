/*
 * Forwards every hook callback to the parent's OnKeyBoardHook, wrapping wparam and lparam in
 * KeyBoardHookEventArgs; the code argument is dropped.
 */
using System;
using Balloon.NET.Hooks;

namespace KeyBoardHooks
{
    internal class KeyBoardHookListener : HookBase
    {
        public KeyBoardHookListener()
        {
        }

        protected override void InvokeHookEvent(int code, IntPtr wparam, IntPtr lparam)
        {
            this.Parent.OnKeyBoardHook(this, new KeyBoardHookEventArgs(wparam, lparam));
        }
    }
}
