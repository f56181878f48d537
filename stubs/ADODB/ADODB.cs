// Stand-in for the ADODB interop library, which is not served here. The program only imports the
// namespace ADODB and uses nothing in it, so this file does no more than make the namespace exist.
namespace ADODB
{
    internal static class NamespaceMarker
    {
    }
}
