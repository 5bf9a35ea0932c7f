namespace BIOPLUGINACTXLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Class interface of the control: its dispatch methods and its events, created as
    /// BioPlugInActXClass.
    /// </summary>
    [ComImport()]
    [Guid("AD8872CC-7206-4837-97D6-B15A55CEAC76")]
    [CoClass(typeof(BioPlugInActXClass))]
    public interface BioPlugInActX : _DBioPlugInActX, _DBioPlugInActXEvents_Event
    {
    }
}
