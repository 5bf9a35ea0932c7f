namespace BIOPLUGINACTXLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Managed side of the control's events, connected through the event provider's add and
    /// remove methods.
    /// </summary>
    [ComVisible(false)]
    [ComEventInterface(typeof(_DBioPlugInActXEvents), typeof(_DBioPlugInActXEvents_EventProvider))]
    public interface _DBioPlugInActXEvents_Event
    {
    }
}
