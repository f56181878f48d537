// Stand-in for the Magic user-interface library, which is not served here. The program imports the
// namespace MagicLibrary and uses nothing in it, so this file does no more than make it exist.
namespace MagicLibrary
{
    internal static class NamespaceMarker
    {
    }
}
