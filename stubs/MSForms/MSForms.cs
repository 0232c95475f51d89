// Stand-in for the interop assembly of Microsoft Forms 2.0 (FM20.DLL), which no registry serves and
// which needs Windows COM. It holds only the types that AxMSForms and its callers use; there is no
// class for the controls themselves: where there is no COM, tests and examples play their part.
namespace MSForms
{
    /// <summary>
    /// A boolean through which an event handler answers the control, such as cancel.
    /// </summary>
    public class ReturnBoolean
    {
        public bool Value { get; set; }
    }

    /// <summary>
    /// An integer through which an event handler answers the control, such as keyCode.
    /// </summary>
    public class ReturnInteger
    {
        public int Value { get; set; }
    }

    /// <summary>
    /// A string through which an event handler answers the control, such as an error description.
    /// </summary>
    public class ReturnString
    {
        public string Value { get; set; }
    }

    /// <summary>
    /// A single through which an event handler answers the control, such as the distance scrolled.
    /// </summary>
    public class ReturnSingle
    {
        public float Value { get; set; }
    }

    /// <summary>
    /// The drop effect through which an event handler answers the control.
    /// </summary>
    public class ReturnEffect
    {
        public int Value { get; set; }
    }

    /// <summary>
    /// The data being dragged or pasted; the wrappers pass it through untouched.
    /// </summary>
    public class DataObject
    {
    }

    /// <summary>
    /// A control inside a Frame or MultiPage; the wrappers pass it through untouched.
    /// </summary>
    public class Control
    {
    }

    /// <summary>
    /// This stub names only fmDragStateOver, with its value 2. The enum in Microsoft Forms 2.0 also
    /// names the states for entering and leaving, so code built against this stub cannot use those
    /// by name. A cast from their numbers still compiles, as it does for any C# enum.
    /// </summary>
    public enum fmDragState
    {
        fmDragStateOver = 2
    }

    /// <summary>
    /// Only fmActionDragDrop is named here. Microsoft Forms 2.0 also names cut, copy and paste
    /// actions, and a BeforeDropOrPaste handler there may receive any of them.
    /// </summary>
    public enum fmAction
    {
        fmActionDragDrop = 3
    }

    /// <summary>
    /// This stub names just two scroll actions. Microsoft Forms 2.0 names more, such as line up,
    /// page down and no change, so handlers written against this stub can refer to only these two
    /// without casting a number.
    /// </summary>
    public enum fmScrollAction
    {
        fmScrollActionLineDown = 2,
        fmScrollActionPageUp = 3
    }

    public interface MdcCheckBoxEvents
    {
        void BeforeDragOver(ReturnBoolean cancel, DataObject data, float x, float y, fmDragState dragState, ReturnEffect effect, short shift);
        void BeforeDropOrPaste(ReturnBoolean cancel, fmAction action, DataObject data, float x, float y, ReturnEffect effect, short shift);
        void Change();
        void Click();
        void DblClick(ReturnBoolean cancel);
        void Error(short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay);
        void KeyDown(ReturnInteger keyCode, short shift);
        void KeyPress(ReturnInteger keyAscii);
        void KeyUp(ReturnInteger keyCode, short shift);
        void MouseDown(short button, short shift, float x, float y);
        void MouseMove(short button, short shift, float x, float y);
        void MouseUp(short button, short shift, float x, float y);
    }

    public interface MdcComboEvents
    {
        void BeforeDragOver(ReturnBoolean cancel, DataObject data, float x, float y, fmDragState dragState, ReturnEffect effect, short shift);
        void BeforeDropOrPaste(ReturnBoolean cancel, fmAction action, DataObject data, float x, float y, ReturnEffect effect, short shift);
        void Change();
        void Click();
        void DblClick(ReturnBoolean cancel);
        void DropButtonClick();
        void Error(short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay);
        void KeyDown(ReturnInteger keyCode, short shift);
        void KeyPress(ReturnInteger keyAscii);
        void KeyUp(ReturnInteger keyCode, short shift);
        void MouseDown(short button, short shift, float x, float y);
        void MouseMove(short button, short shift, float x, float y);
        void MouseUp(short button, short shift, float x, float y);
    }

    public interface CommandButtonEvents
    {
        void BeforeDragOver(ReturnBoolean cancel, DataObject data, float x, float y, fmDragState dragState, ReturnEffect effect, short shift);
        void BeforeDropOrPaste(ReturnBoolean cancel, fmAction action, DataObject data, float x, float y, ReturnEffect effect, short shift);
        void Click();
        void DblClick(ReturnBoolean cancel);
        void Error(short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay);
        void KeyDown(ReturnInteger keyCode, short shift);
        void KeyPress(ReturnInteger keyAscii);
        void KeyUp(ReturnInteger keyCode, short shift);
        void MouseDown(short button, short shift, float x, float y);
        void MouseMove(short button, short shift, float x, float y);
        void MouseUp(short button, short shift, float x, float y);
    }

    public interface OptionFrameEvents
    {
        void AddControl(Control control);
        void BeforeDragOver(ReturnBoolean cancel, Control control, DataObject data, float x, float y, fmDragState state, ReturnEffect effect, short shift);
        void BeforeDropOrPaste(ReturnBoolean cancel, Control control, fmAction action, DataObject data, float x, float y, ReturnEffect effect, short shift);
        void Click();
        void DblClick(ReturnBoolean cancel);
        void Error(short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay);
        void KeyDown(ReturnInteger keyCode, short shift);
        void KeyPress(ReturnInteger keyAscii);
        void KeyUp(ReturnInteger keyCode, short shift);
        void Layout();
        void MouseDown(short button, short shift, float x, float y);
        void MouseMove(short button, short shift, float x, float y);
        void MouseUp(short button, short shift, float x, float y);
        void RemoveControl(Control control);
        void Scroll(fmScrollAction actionX, fmScrollAction actionY, float requestDx, float requestDy, ReturnSingle actualDx, ReturnSingle actualDy);
        void Zoom(ref short percent);
    }

    public interface LabelControlEvents
    {
        void BeforeDragOver(ReturnBoolean cancel, DataObject data, float x, float y, fmDragState dragState, ReturnEffect effect, short shift);
        void BeforeDropOrPaste(ReturnBoolean cancel, fmAction action, DataObject data, float x, float y, ReturnEffect effect, short shift);
        void Click();
        void DblClick(ReturnBoolean cancel);
        void Error(short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay);
        void MouseDown(short button, short shift, float x, float y);
        void MouseMove(short button, short shift, float x, float y);
        void MouseUp(short button, short shift, float x, float y);
    }

    public interface MdcListEvents
    {
        void BeforeDragOver(ReturnBoolean cancel, DataObject data, float x, float y, fmDragState dragState, ReturnEffect effect, short shift);
        void BeforeDropOrPaste(ReturnBoolean cancel, fmAction action, DataObject data, float x, float y, ReturnEffect effect, short shift);
        void Change();
        void Click();
        void DblClick(ReturnBoolean cancel);
        void Error(short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay);
        void KeyDown(ReturnInteger keyCode, short shift);
        void KeyPress(ReturnInteger keyAscii);
        void KeyUp(ReturnInteger keyCode, short shift);
        void MouseDown(short button, short shift, float x, float y);
        void MouseMove(short button, short shift, float x, float y);
        void MouseUp(short button, short shift, float x, float y);
    }

    public interface MultiPageEvents
    {
        void AddControl(int index, Control control);
        void BeforeDragOver(int index, ReturnBoolean cancel, Control control, DataObject data, float x, float y, fmDragState state, ReturnEffect effect, short shift);
        void BeforeDropOrPaste(int index, ReturnBoolean cancel, Control control, fmAction action, DataObject data, float x, float y, ReturnEffect effect, short shift);
        void Change();
        void Click(int index);
        void DblClick(int index, ReturnBoolean cancel);
        void Error(int index, short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay);
        void KeyDown(ReturnInteger keyCode, short shift);
        void KeyPress(ReturnInteger keyAscii);
        void KeyUp(ReturnInteger keyCode, short shift);
        void Layout(int index);
        void MouseDown(int index, short button, short shift, float x, float y);
        void MouseMove(int index, short button, short shift, float x, float y);
        void MouseUp(int index, short button, short shift, float x, float y);
        void RemoveControl(int index, Control control);
        void Scroll(int index, fmScrollAction actionX, fmScrollAction actionY, float requestDx, float requestDy, ReturnSingle actualDx, ReturnSingle actualDy);
        void Zoom(int index, ref short percent);
    }

    public interface MdcOptionButtonEvents
    {
        void BeforeDragOver(ReturnBoolean cancel, DataObject data, float x, float y, fmDragState dragState, ReturnEffect effect, short shift);
        void BeforeDropOrPaste(ReturnBoolean cancel, fmAction action, DataObject data, float x, float y, ReturnEffect effect, short shift);
        void Change();
        void Click();
        void DblClick(ReturnBoolean cancel);
        void Error(short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay);
        void KeyDown(ReturnInteger keyCode, short shift);
        void KeyPress(ReturnInteger keyAscii);
        void KeyUp(ReturnInteger keyCode, short shift);
        void MouseDown(short button, short shift, float x, float y);
        void MouseMove(short button, short shift, float x, float y);
        void MouseUp(short button, short shift, float x, float y);
    }

    public interface MdcTextEvents
    {
        void BeforeDragOver(ReturnBoolean cancel, DataObject data, float x, float y, fmDragState dragState, ReturnEffect effect, short shift);
        void BeforeDropOrPaste(ReturnBoolean cancel, fmAction action, DataObject data, float x, float y, ReturnEffect effect, short shift);
        void Change();
        void DblClick(ReturnBoolean cancel);
        void DropButtonClick();
        void Error(short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay);
        void KeyDown(ReturnInteger keyCode, short shift);
        void KeyPress(ReturnInteger keyAscii);
        void KeyUp(ReturnInteger keyCode, short shift);
        void MouseDown(short button, short shift, float x, float y);
        void MouseMove(short button, short shift, float x, float y);
        void MouseUp(short button, short shift, float x, float y);
    }
}
