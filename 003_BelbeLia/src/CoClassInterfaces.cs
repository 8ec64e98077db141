namespace BelbeLia
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Coclass interfaces: each carries the IID of its class's default interface and names the class
    /// that "new" creates, as the coclasses in Adl2ui.cs declare them.
    /// </summary>
    [ComImport, Guid("112E500F-79CE-11D5-BB68-0060976FED15"), CoClass(typeof(DKnobClass))]
    public interface DKnob : _DDKnob, _DDKnobEvents_Event
    {
    }

    [ComImport, Guid("112E5018-79CE-11D5-BB68-0060976FED15"), CoClass(typeof(DLEDMeterClass))]
    public interface DLEDMeter : _DDLEDMeter, _DDLEDMeterEvents_Event
    {
    }

    [ComImport, Guid("112E500C-79CE-11D5-BB68-0060976FED15"), CoClass(typeof(DSlideClass))]
    public interface DSlide : _DDSlide, _DDSlideEvents_Event
    {
    }

    [ComImport, Guid("112E5005-79CE-11D5-BB68-0060976FED15"), CoClass(typeof(DValuePairsClass))]
    public interface DValuePairs : IDValuePairs
    {
    }

    /// <summary>
    /// The axis, pointer and tag-broker objects the knob and the other controls hand out. No caller
    /// uses a member of them, so they declare none.
    /// </summary>
    public interface DAxis
    {
    }

    public interface DPointer
    {
    }

    public interface TagBroker
    {
    }
}
