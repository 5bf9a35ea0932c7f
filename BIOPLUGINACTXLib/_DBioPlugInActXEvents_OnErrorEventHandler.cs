/*
 * Parameterless handler for OnError; it receives no error details itself.
 */
namespace BIOPLUGINACTXLib
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _DBioPlugInActXEvents_OnErrorEventHandler();
}
