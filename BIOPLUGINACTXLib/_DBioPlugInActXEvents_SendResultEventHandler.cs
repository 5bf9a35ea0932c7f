/*
 * Parameterless handler type for SendResult, the event with DispId 1.
 */
namespace BIOPLUGINACTXLib
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _DBioPlugInActXEvents_SendResultEventHandler();
}
