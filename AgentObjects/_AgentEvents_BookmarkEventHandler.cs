/*
 * Handler signature matching Bookmark, receiving the integer bookmark ID alone.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _AgentEvents_BookmarkEventHandler([In] int BookmarkID);
}
