/*
 * Parameterless handler type for OnConfiguration, marked ComVisible(false) to stay managed-only.
 */
namespace BIOPLUGINACTXLib
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _DBioPlugInActXEvents_OnConfigurationEventHandler();
}
