/*
 * Parameterless handler type for the OnIdentify event, hidden from COM.
 */
namespace BIOPLUGINACTXLib
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _DBioPlugInActXEvents_OnIdentifyEventHandler();
}
