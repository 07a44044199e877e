/*
 * Declares the delegate types used to subscribe to the control's events from managed code. Every
 * delegate here has the same two-parameter shape: a sender typed as object, and an event-data
 * object from VECAD_OCXLib whose type name matches the delegate's. Handlers are told apart only by
 * that second parameter's type.
 */
namespace AxVECAD_OCXLib
{
    using System.Windows.Forms;
    using VECAD_OCXLib;
    
    
    /// <summary>
    /// The sender arrives as plain object, so a handler must cast it to reach the control.
    /// </summary>
    public delegate void _DVecadEvents_EntSelectEventHandler(object sender, _DVecadEvents_EntSelectEvent e);
    
    public delegate void _DVecadEvents_ExecuteEventHandler(object sender, _DVecadEvents_ExecuteEvent e);
    
    public delegate void _DVecadEvents_FontReplaceEventHandler(object sender, _DVecadEvents_FontReplaceEvent e);
    
    public delegate void _DVecadEvents_GripDragEventHandler(object sender, _DVecadEvents_GripDragEvent e);
    
    public delegate void _DVecadEvents_GripMoveEventHandler(object sender, _DVecadEvents_GripMoveEvent e);
    
    public delegate void _DVecadEvents_KeyDownEventHandler(object sender, _DVecadEvents_KeyDownEvent e);
    
    public delegate void _DVecadEvents_LoadSaveEventHandler(object sender, _DVecadEvents_LoadSaveEvent e);
    
    public delegate void _DVecadEvents_MouseDblClkEventHandler(object sender, _DVecadEvents_MouseDblClkEvent e);
    
    /// <summary>
    /// Mouse down, up, move, double-click, snap and wheel each have their own delegate and data
    /// type rather than sharing one.
    /// </summary>
    public delegate void _DVecadEvents_MouseDownEventHandler(object sender, _DVecadEvents_MouseDownEvent e);
    
    public delegate void _DVecadEvents_MouseMoveEventHandler(object sender, _DVecadEvents_MouseMoveEvent e);
    
    public delegate void _DVecadEvents_MouseSnapEventHandler(object sender, _DVecadEvents_MouseSnapEvent e);
    
    public delegate void _DVecadEvents_MouseUpEventHandler(object sender, _DVecadEvents_MouseUpEvent e);
    
    public delegate void _DVecadEvents_MouseWheelEventHandler(object sender, _DVecadEvents_MouseWheelEvent e);
    
    public delegate void _DVecadEvents_PaintEventHandler(object sender, _DVecadEvents_PaintEvent e);
    
    public delegate void _DVecadEvents_PolyFillEventHandler(object sender, _DVecadEvents_PolyFillEvent e);
    
    /// <summary>
    /// Every delegate returns void, so a handler cannot pass a result back through the delegate
    /// itself.
    /// </summary>
    public delegate void _DVecadEvents_PromptEventHandler(object sender, _DVecadEvents_PromptEvent e);
    
    public delegate void _DVecadEvents_RegenEventHandler(object sender, _DVecadEvents_RegenEvent e);
    
    public delegate void _DVecadEvents_SaveDibEventHandler(object sender, _DVecadEvents_SaveDibEvent e);
    
    public delegate void _DVecadEvents_SelPageEventHandler(object sender, _DVecadEvents_SelPageEvent e);
    
    public delegate void _DVecadEvents_ViewEventHandler(object sender, _DVecadEvents_ViewEvent e);
}
