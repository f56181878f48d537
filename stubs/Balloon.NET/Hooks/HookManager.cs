// Stand-in for the Balloon.NET library, which is not served here: the parent of the hooks, which
// hands each keyboard callback on to its subscribers.
namespace Balloon.NET.Hooks
{
    /// <summary>
    /// Raises KeyBoardHook for each keyboard callback that one of its hooks reports.
    /// </summary>
    public class HookManager
    {
        public delegate void KeyBoardHookEventHandler(object hook, KeyBoardHookEventArgs e);

        public event KeyBoardHookEventHandler KeyBoardHook;

        public void OnKeyBoardHook(object hook, KeyBoardHookEventArgs e)
        {
            if (KeyBoardHook != null)
            {
                KeyBoardHook(hook, e);
            }
        }
    }
}
