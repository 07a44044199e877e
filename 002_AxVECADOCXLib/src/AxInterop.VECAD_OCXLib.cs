/*
 * Exposes the methods of a hosted ActiveX drawing control to .NET code through a Windows Forms
 * AxHost subclass. Every method follows one pattern: it checks the ocx reference, throws
 * InvalidActiveXStateException naming itself when that reference is null, and otherwise forwards
 * its arguments in the same order to the ocx member of the same name. Results come back unchanged,
 * except that double-returning members pass through an explicit cast to double. The ocx reference
 * is the only state the methods share, so it must be non-null before any of them is called. Ref
 * parameters are handed straight through, so the caller's variables receive what the control
 * writes.
 */
namespace AxVECAD_OCXLib
{
    /// <summary>
    /// Provides methods to create an instance of the ActiveX control and expose its interfaces.
    /// </summary>
    public partial class AxVecad : System.Windows.Forms.AxHost
    {
        /// <summary>
        /// The AddArcContinue method.
        /// </summary>
        public virtual int AddArcContinue(int hEnt, double xe, double ye, double z)
        {
            // The guard runs before any use of ocx. Calling through a null reference would
            // otherwise raise a NullReferenceException that does not say which control method was
            // wanted.
            if ((this.ocx == null))
            {
                // The exception carries this method's name and the MethodInvoke kind, so a caller
                // catching it can tell which wrapper was called too early. Nothing is forwarded in
                // that case.
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddArcContinue", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // hEnt and the end coordinates are forwarded untouched. The int result is whatever the
            // control returns, and no value is treated as a failure here.
            int returnValue = this.ocx.AddArcContinue(hEnt, xe, ye, z);
            return returnValue;
        }
        /// <summary>
        /// The AddArcCSE method.
        /// </summary>
        public virtual int AddArcCSE(double xc, double yc, double z, double xs, double ys, double xe, double ye, int bCCW)
        {
            // Each wrapper in this class repeats this same null check inline rather than calling a
            // shared helper, so any wrapper added later needs its own copy.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddArcCSE", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // All eight values keep their order. bCCW is an int, not a bool, so the caller's
            // number crosses without conversion: passing 2 sends 2, not 1.
            int returnValue = this.ocx.AddArcCSE(xc, yc, z, xs, ys, xe, ye, bCCW);
            return returnValue;
        }
        /// <summary>
        /// The AddArcSED method.
        /// </summary>
        public virtual int AddArcSED(double xs, double ys, double z, double xe, double ye, double dirAngle)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddArcSED", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // dirAngle is passed in whatever unit the caller uses. The wrapper neither converts
            // nor normalises it, so 7.0 stays 7.0 rather than being reduced into a range.
            int returnValue = this.ocx.AddArcSED(xs, ys, z, xe, ye, dirAngle);
            return returnValue;
        }
        /// <summary>
        /// The ArcGet3Pt method.
        /// </summary>
        public virtual void ArcGet3Pt(int hEnt, ref double pXs, ref double pYs, ref double pZ, ref double pXm, ref double pYm, ref double pXe, ref double pYe)
        {
            if ((this.ocx == null))
            {
                // The throw comes before any of the ref arguments is touched, so the caller's
                // seven variables keep their prior values when the control is missing.
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArcGet3Pt", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The method returns nothing, so its results arrive only through the seven ref
            // doubles. If pXs held 0.0 and the control stores 12.5, pXs reads 12.5 after the call.
            // Callers must pass variables, not literals.
            this.ocx.ArcGet3Pt(hEnt, ref pXs, ref pYs, ref pZ, ref pXm, ref pYm, ref pXe, ref pYe);
        }
        /// <summary>
        /// The ArcPut3Pt method.
        /// </summary>
        public virtual sbyte ArcPut3Pt(int hEnt, double xs, double ys, double z, double xm, double ym, double xe, double ye)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArcPut3Pt", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The sbyte result is not mapped to bool. A returned 0 and a returned -1 both reach
            // the caller unchanged, and the caller decides what they mean.
            sbyte returnValue = this.ocx.ArcPut3Pt(hEnt, xs, ys, z, xm, ym, xe, ye);
            return returnValue;
        }
        /// <summary>
        /// The GetReturnX method.
        /// </summary>
        public virtual double GetReturnX()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetReturnX", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The explicit cast guarantees a double result whatever numeric type the interface
            // member declares. With no arguments, the value comes entirely from the control.
            double returnValue = ((double)(this.ocx.GetReturnX()));
            return returnValue;
        }
        /// <summary>
        /// The GetReturnY method.
        /// </summary>
        public virtual double GetReturnY()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetReturnY", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Nothing is cached between calls. Each call goes back to the control, so two calls
            // can differ if the control's state changed in between.
            double returnValue = ((double)(this.ocx.GetReturnY()));
            return returnValue;
        }
        /// <summary>
        /// The GetReturnZ method.
        /// </summary>
        public virtual double GetReturnZ()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetReturnZ", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Same shape as the X and Y readers: a guard, then one parameterless call whose value
            // is cast to double, for example 3.25 in and 3.25 out.
            double returnValue = ((double)(this.ocx.GetReturnZ()));
            return returnValue;
        }
        /// <summary>
        /// The AddBlockFromFile method.
        /// </summary>
        public virtual int AddBlockFromFile(string szFileName, string szBlockName)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddBlockFromFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Both strings go to the control in the given order, first szFileName and then
            // szBlockName. A null or empty string is not rejected here, so its treatment is left
            // to the interop layer and the control.
            int returnValue = this.ocx.AddBlockFromFile(szFileName, szBlockName);
            return returnValue;
        }
        /// <summary>
        /// The AddBlockFromDrw method.
        /// </summary>
        public virtual int AddBlockFromDrw(int hFromDwg, string szBlockName)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddBlockFromDrw", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // hFromDwg is a plain int passed as is. This wrapper does not check that it refers to
            // anything before forwarding it with the name.
            int returnValue = this.ocx.AddBlockFromDrw(hFromDwg, szBlockName);
            return returnValue;
        }
        /// <summary>
        /// The AddBlockFile method.
        /// </summary>
        public virtual int AddBlockFile(string szFileName)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddBlockFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Only the file name is forwarded. The int that comes back is returned without any
            // test for a sentinel value.
            int returnValue = this.ocx.AddBlockFile(szFileName);
            return returnValue;
        }
        /// <summary>
        /// The AddBlockXref method.
        /// </summary>
        public virtual int AddBlockXref(string szFileName)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddBlockXref", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The signature matches AddBlockFile, and only the ocx member called differs. Swapping
            // the two calls would compile without error but change which control operation runs.
            int returnValue = this.ocx.AddBlockXref(szFileName);
            return returnValue;
        }
        /// <summary>
        /// The BlockIsXref method.
        /// </summary>
        public virtual sbyte BlockIsXref(int hBlock)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BlockIsXref", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The sbyte is returned raw. A caller wanting a bool has to compare it, for example
            // against zero, itself.
            sbyte returnValue = this.ocx.BlockIsXref(hBlock);
            return returnValue;
        }
        /// <summary>
        /// The XrefGetPath method.
        /// </summary>
        public virtual string XrefGetPath(int hBlock)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XrefGetPath", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The string is returned exactly as the interop call produced it. No null or empty
            // value is replaced by a default here.
            string returnValue = this.ocx.XrefGetPath(hBlock);
            return returnValue;
        }
        /// <summary>
        /// The XrefPutPath method.
        /// </summary>
        public virtual sbyte XrefPutPath(int hBlock, string szPathName)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XrefPutPath", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // szPathName is forwarded unvalidated with hBlock. The sbyte outcome is passed back
            // for the caller to inspect.
            sbyte returnValue = this.ocx.XrefPutPath(hBlock, szPathName);
            return returnValue;
        }
        /// <summary>
        /// The XrefReload method.
        /// </summary>
        public virtual sbyte XrefReload(int hBlock)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XrefReload", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // A single int goes in and a single sbyte comes out, with no retry or state kept in
            // the wrapper.
            sbyte returnValue = this.ocx.XrefReload(hBlock);
            return returnValue;
        }
        /// <summary>
        /// The XrefGetStatus method.
        /// </summary>
        public virtual int XrefGetStatus(int hBlock)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XrefGetStatus", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The int status is returned unchanged. Interpreting its values is left entirely to
            // the caller.
            int returnValue = this.ocx.XrefGetStatus(hBlock);
            return returnValue;
        }
        /// <summary>
        /// The CmdUserSelect method.
        /// </summary>
        public virtual int CmdUserSelect()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CmdUserSelect", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The call takes no arguments, so the returned int depends only on the control. The
            // wrapper adds no timeout or cancellation around it.
            int returnValue = this.ocx.CmdUserSelect();
            return returnValue;
        }
        /// <summary>
        /// The CmdPrompt method.
        /// </summary>
        public virtual void CmdPrompt(string szText, string szDefaultValue)
        {
            if ((this.ocx == null))
            {
                // This throw happens before either string is sent, so no prompt reaches the
                // control while it is unavailable.
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CmdPrompt", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // There is no return value to inspect. A failure HRESULT from the control surfaces
            // only as the exception raised by the COM interop call.
            this.ocx.CmdPrompt(szText, szDefaultValue);
        }
        /// <summary>
        /// The CmdUserGetEntity method.
        /// </summary>
        public virtual int CmdUserGetEntity()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CmdUserGetEntity", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // A parameterless call whose int result is handed back as is.
            int returnValue = this.ocx.CmdUserGetEntity();
            return returnValue;
        }
        /// <summary>
        /// The CmdUserInput method.
        /// </summary>
        public virtual int CmdUserInput()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CmdUserInput", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Like CmdUserGetEntity, this forwards nothing and returns the control's int directly.
            int returnValue = this.ocx.CmdUserInput();
            return returnValue;
        }
        /// <summary>
        /// The CmdGetInputPoint method.
        /// </summary>
        public virtual void CmdGetInputPoint(ref double pX, ref double pY, ref double pZ)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CmdGetInputPoint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The three ref doubles receive the control's output. For example, pX, pY and pZ set
            // to 0 before the call hold whatever coordinates the control wrote afterwards.
            this.ocx.CmdGetInputPoint(ref pX, ref pY, ref pZ);
        }
        /// <summary>
        /// The CmdGetInputStr method.
        /// </summary>
        public virtual string CmdGetInputStr()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CmdGetInputStr", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The string comes straight from the control and may be whatever it holds, including
            // an empty string.
            string returnValue = this.ocx.CmdGetInputStr();
            return returnValue;
        }
        /// <summary>
        /// The CmdStrToPoint method.
        /// </summary>
        public virtual sbyte CmdStrToPoint(string szValue, ref double pX, ref double pY, ref double pZ)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CmdStrToPoint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Input flows in through szValue and output comes back through the ref coordinates.
            // The sbyte result is returned alongside, so callers should check it before trusting
            // pX, pY and pZ.
            sbyte returnValue = this.ocx.CmdStrToPoint(szValue, ref pX, ref pY, ref pZ);
            return returnValue;
        }
        /// <summary>
        /// The CmdSetBasePoint method.
        /// </summary>
        public virtual void CmdSetBasePoint(double x, double y, double z)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CmdSetBasePoint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Three coordinates are forwarded by value. Nothing returns, so the caller gets no
            // confirmation beyond the absence of an exception.
            this.ocx.CmdSetBasePoint(x, y, z);
        }
        /// <summary>
        /// The CmdAddPoint method.
        /// </summary>
        public virtual sbyte CmdAddPoint(double x, double y, double z)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CmdAddPoint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Coordinates go in by value, and the control's sbyte verdict is passed back
            // unchanged.
            sbyte returnValue = this.ocx.CmdAddPoint(x, y, z);
            return returnValue;
        }
        /// <summary>
        /// The CmdGetPoint method.
        /// </summary>
        public virtual sbyte CmdGetPoint(int iPoint, ref double pX, ref double pY, ref double pZ)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CmdGetPoint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // iPoint is not checked against CmdCountPoints here. An index of -1 or one past the
            // count is forwarded and left to the control.
            sbyte returnValue = this.ocx.CmdGetPoint(iPoint, ref pX, ref pY, ref pZ);
            return returnValue;
        }
        /// <summary>
        /// The CmdCountPoints method.
        /// </summary>
        public virtual int CmdCountPoints()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CmdCountPoints", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The count is read fresh from the control on every call, so a loop bound taken once
            // can go stale if points are added meanwhile.
            int returnValue = this.ocx.CmdCountPoints();
            return returnValue;
        }
        /// <summary>
        /// The AddCommand method.
        /// </summary>
        public virtual sbyte AddCommand(int iD, string szCmdName, string szCmdAlias, int hCursor, int pFunc1, int pFunc2)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddCommand", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // All six arguments keep their order. hCursor, pFunc1 and pFunc2 are plain ints that
            // the wrapper forwards without inspection.
            sbyte returnValue = this.ocx.AddCommand(iD, szCmdName, szCmdAlias, hCursor, pFunc1, pFunc2);
            return returnValue;
        }
        /// <summary>
        /// The GetCurBlock method.
        /// </summary>
        public virtual int GetCurBlock()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCurBlock", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // No arguments are sent. The int comes back as the control reports it.
            int returnValue = this.ocx.GetCurBlock();
            return returnValue;
        }
        /// <summary>
        /// The SetCurBlock method.
        /// </summary>
        public virtual int SetCurBlock(int hBlock)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCurBlock", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // hBlock is forwarded, and the int the control returns is passed back to the caller.
            int returnValue = this.ocx.SetCurBlock(hBlock);
            return returnValue;
        }
        /// <summary>
        /// The LinetypeGetData method.
        /// </summary>
        public virtual string LinetypeGetData(int hLtype)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LinetypeGetData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Given hLtype, the control's string is returned with no parsing or trimming.
            string returnValue = this.ocx.LinetypeGetData(hLtype);
            return returnValue;
        }
        /// <summary>
        /// The LinetypePutData method.
        /// </summary>
        public virtual void LinetypePutData(int hLtype, string szData)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LinetypePutData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // szData is sent as given. Any reformatting has to happen before the call because the
            // wrapper changes nothing.
            this.ocx.LinetypePutData(hLtype, szData);
        }
        /// <summary>
        /// The LinetypePutDataF method.
        /// </summary>
        public virtual sbyte LinetypePutDataF(int hLtype, string szFileName)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LinetypePutDataF", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Unlike LinetypePutData, this takes a file name and returns an sbyte that the caller
            // can test.
            sbyte returnValue = this.ocx.LinetypePutDataF(hLtype, szFileName);
            return returnValue;
        }
        /// <summary>
        /// The LinetypeGetDescr method.
        /// </summary>
        public virtual string LinetypeGetDescr(int hLtype)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LinetypeGetDescr", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The description string is returned directly from the control.
            string returnValue = this.ocx.LinetypeGetDescr(hLtype);
            return returnValue;
        }
        /// <summary>
        /// The LinetypePutDescr method.
        /// </summary>
        public virtual void LinetypePutDescr(int hLtype, string szDescr)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LinetypePutDescr", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // A void setter, so success is signalled only by no exception being thrown.
            this.ocx.LinetypePutDescr(hLtype, szDescr);
        }
        /// <summary>
        /// The LinetypeGetScale method.
        /// </summary>
        public virtual double LinetypeGetScale(int hLtype)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LinetypeGetScale", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The cast yields a double. A scale of 1.5 from the control reaches the caller as 1.5.
            double returnValue = ((double)(this.ocx.LinetypeGetScale(hLtype)));
            return returnValue;
        }
        /// <summary>
        /// The LinetypePutScale method.
        /// </summary>
        public virtual void LinetypePutScale(int hLtype, double scale)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LinetypePutScale", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // scale is passed unchanged, and no range check such as rejecting zero or negatives
            // happens in the wrapper.
            this.ocx.LinetypePutScale(hLtype, scale);
        }
        /// <summary>
        /// The SetSystemCursor method.
        /// </summary>
        public virtual void SetSystemCursor(int hCursor)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetSystemCursor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // hCursor is an int passed through as is.
            this.ocx.SetSystemCursor(hCursor);
        }
        /// <summary>
        /// The GetReturnVar method.
        /// </summary>
        public virtual double GetReturnVar()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetReturnVar", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Another parameterless double reader: the value is cast and returned with no caching.
            double returnValue = ((double)(this.ocx.GetReturnVar()));
            return returnValue;
        }
        /// <summary>
        /// The CWPutText method.
        /// </summary>
        public virtual void CWPutText(string szText)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CWPutText", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // szText is forwarded and nothing is returned.
            this.ocx.CWPutText(szText);
        }
        /// <summary>
        /// The AddXLine method.
        /// </summary>
        public virtual int AddXLine(double x, double y, double z, double dX, double dY, double dZ)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddXLine", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The six doubles are forwarded in order: x, y and z first, then dX, dY and dZ. The
            // wrapper does not normalise or check the direction values, so (0, 0, 0) is passed
            // along too.
            int returnValue = this.ocx.AddXLine(x, y, z, dX, dY, dZ);
            return returnValue;
        }
        /// <summary>
        /// The AddRay method.
        /// </summary>
        public virtual int AddRay(double x, double y, double z, double dX, double dY, double dZ)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddRay", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The argument list matches AddXLine exactly. Only the ocx member called distinguishes
            // the two operations.
            int returnValue = this.ocx.AddRay(x, y, z, dX, dY, dZ);
            return returnValue;
        }
        /// <summary>
        /// The LineIsRay method.
        /// </summary>
        public virtual sbyte LineIsRay(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LineIsRay", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The sbyte result is returned raw for the given hEnt.
            sbyte returnValue = this.ocx.LineIsRay(hEnt);
            return returnValue;
        }
        /// <summary>
        /// The LineIsX method.
        /// </summary>
        public virtual sbyte LineIsX(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LineIsX", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The method has the same shape as LineIsRay, forwarding hEnt and returning the
            // control's sbyte.
            sbyte returnValue = this.ocx.LineIsX(hEnt);
            return returnValue;
        }
        /// <summary>
        /// The EntityToTop method.
        /// </summary>
        public virtual void EntityToTop(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityToTop", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // hEnt is forwarded, and the call returns nothing.
            this.ocx.EntityToTop(hEnt);
        }
        /// <summary>
        /// The EntityToBottom method.
        /// </summary>
        public virtual void EntityToBottom(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityToBottom", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // This mirrors EntityToTop with a different ocx member. Neither wrapper checks hEnt.
            this.ocx.EntityToBottom(hEnt);
        }
        /// <summary>
        /// The EntitySwap method.
        /// </summary>
        public virtual void EntitySwap(int hEnt1, int hEnt2)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntitySwap", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Argument order is kept, with hEnt1 first and hEnt2 second. The wrapper does not
            // compare the two values, so equal values are forwarded as well.
            this.ocx.EntitySwap(hEnt1, hEnt2);
        }
        /// <summary>
        /// The ImagePutTransparent method.
        /// </summary>
        public virtual void ImagePutTransparent(int hEnt, int bTransp)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ImagePutTransparent", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // bTransp is an int, not a bool, and goes across unchanged.
            this.ocx.ImagePutTransparent(hEnt, bTransp);
        }
        /// <summary>
        /// The ImageGetTransparent method.
        /// </summary>
        public virtual sbyte ImageGetTransparent(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ImageGetTransparent", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The sbyte read-back is returned to the caller without conversion to bool.
            sbyte returnValue = this.ocx.ImageGetTransparent(hEnt);
            return returnValue;
        }
        /// <summary>
        /// The ImagePutTColor method.
        /// </summary>
        public virtual void ImagePutTColor(int hEnt, int colorRGB)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ImagePutTColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // colorRGB is forwarded as a single int. The wrapper neither packs nor unpacks colour
            // components.
            this.ocx.ImagePutTColor(hEnt, colorRGB);
        }
        /// <summary>
        /// The ImageGetTColor method.
        /// </summary>
        public virtual int ImageGetTColor(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ImageGetTColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The int colour comes back exactly as the control stores it.
            int returnValue = this.ocx.ImageGetTColor(hEnt);
            return returnValue;
        }
        /// <summary>
        /// The EntityPutParkData method.
        /// </summary>
        public virtual void EntityPutParkData(int hEnt, string szPark, string szWay)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityPutParkData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Both strings go to the control in order, szPark then szWay.
            this.ocx.EntityPutParkData(hEnt, szPark, szWay);
        }
        /// <summary>
        /// The EntityGetParkName method.
        /// </summary>
        public virtual string EntityGetParkName(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityGetParkName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The name string is returned as given by the control.
            string returnValue = this.ocx.EntityGetParkName(hEnt);
            return returnValue;
        }
        /// <summary>
        /// The EntityGetWayName method.
        /// </summary>
        public virtual string EntityGetWayName(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityGetWayName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // This is the companion reader to EntityGetParkName, also returning the control's
            // string unchanged.
            string returnValue = this.ocx.EntityGetWayName(hEnt);
            return returnValue;
        }
        /// <summary>
        /// The TipOfTheDay method.
        /// </summary>
        public virtual void TipOfTheDay(int hWnd, string szFileName, ref int pbShowOnStartup, ref int pTipIndex)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TipOfTheDay", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // hWnd travels as an int. The two ref ints let the control write back values, so the
            // caller must supply variables for them.
            this.ocx.TipOfTheDay(hWnd, szFileName, ref pbShowOnStartup, ref pTipIndex);
        }
        /// <summary>
        /// The AddLinetypeF method.
        /// </summary>
        public virtual int AddLinetypeF(string szName, string szFileName)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddLinetypeF", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // szName precedes szFileName in both the wrapper and the forwarded call. The int
            // result is returned as is.
            int returnValue = this.ocx.AddLinetypeF(szName, szFileName);
            return returnValue;
        }
        /// <summary>
        /// The SetCmdParam method.
        /// </summary>
        public virtual void SetCmdParam(int command, ref int data)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCmdParam", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Even this setter passes data by ref, so the caller must supply a variable, and its
            // value after the call is whatever the control left in it.
            this.ocx.SetCmdParam(command, ref data);
        }
        /// <summary>
        /// The GetCmdParam method.
        /// </summary>
        public virtual void GetCmdParam(int command, ref int data)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCmdParam", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The signature matches SetCmdParam. Here data is the channel through which the
            // control reports the value for command.
            this.ocx.GetCmdParam(command, ref data);
        }
        /// <summary>
        /// The PageCopy method.
        /// </summary>
        public virtual sbyte PageCopy(int hPage, int hDestDwg, int hDestPage)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PageCopy", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The three int arguments keep their order, with hPage first and then the destination
            // pair.
            sbyte returnValue = this.ocx.PageCopy(hPage, hDestDwg, hDestPage);
            return returnValue;
        }
        /// <summary>
        /// The PageSave method.
        /// </summary>
        public virtual sbyte PageSave(int hPage, string szFileName)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PageSave", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // hPage and szFileName are forwarded, and the sbyte result is returned for the caller
            // to test.
            sbyte returnValue = this.ocx.PageSave(hPage, szFileName);
            return returnValue;
        }
        /// <summary>
        /// The AddWText method.
        /// </summary>
        public virtual int AddWText(string szText, double x, double y, double z)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddWText", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The text comes first, then x, y and z, matching the ocx member's parameter order.
            int returnValue = this.ocx.AddWText(szText, x, y, z);
            return returnValue;
        }
        /// <summary>
        /// The LeaderGetTextH method.
        /// </summary>
        public virtual double LeaderGetTextH(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LeaderGetTextH", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The cast to double leaves the value as it is. The wrapper adds no rounding.
            double returnValue = ((double)(this.ocx.LeaderGetTextH(hEnt)));
            return returnValue;
        }
        /// <summary>
        /// The LeaderPutTextH method.
        /// </summary>
        public virtual void LeaderPutTextH(int hEnt, double height)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LeaderPutTextH", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // height is sent unchanged, so values like 0 or negatives are not filtered here.
            this.ocx.LeaderPutTextH(hEnt, height);
        }
        /// <summary>
        /// The LeaderGetArrSize method.
        /// </summary>
        public virtual double LeaderGetArrSize(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LeaderGetArrSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Like LeaderGetTextH, this is a single hEnt lookup cast to double.
            double returnValue = ((double)(this.ocx.LeaderGetArrSize(hEnt)));
            return returnValue;
        }
        /// <summary>
        /// The LeaderPutArrSize method.
        /// </summary>
        public virtual void LeaderPutArrSize(int hEnt, double size)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LeaderPutArrSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // size is forwarded as given, and the call returns nothing.
            this.ocx.LeaderPutArrSize(hEnt, size);
        }
        /// <summary>
        /// The PlineGetDistPoint method.
        /// </summary>
        public virtual int PlineGetDistPoint(int hEnt, double dist)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlineGetDistPoint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // dist goes in as a double, while the result comes back as an int, not as coordinates.
            int returnValue = this.ocx.PlineGetDistPoint(hEnt, dist);
            return returnValue;
        }
        /// <summary>
        /// The PlineGetNearPoint method.
        /// </summary>
        public virtual double PlineGetNearPoint(int hEnt, double x, double y)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlineGetNearPoint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // x and y are forwarded without z, and the double result is cast and returned.
            double returnValue = ((double)(this.ocx.PlineGetNearPoint(hEnt, x, y)));
            return returnValue;
        }
        /// <summary>
        /// The SetCmdPoint method.
        /// </summary>
        public virtual void SetCmdPoint(double x, double y, double z)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCmdPoint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Three coordinates are sent by value. As a void call, it reports nothing back.
            this.ocx.SetCmdPoint(x, y, z);
        }
        /// <summary>
        /// The AboutBox method.
        /// </summary>
        public virtual void AboutBox()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // A parameterless void call: only the null guard stands between the caller and the
            // control.
            this.ocx.AboutBox();
        }
        /// <summary>
        /// The AttPutHeight method.
        /// </summary>
        public virtual void AttPutHeight(int hEnt, double height)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AttPutHeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // height is passed unchanged with hEnt.
            this.ocx.AttPutHeight(hEnt, height);
        }
        /// <summary>
        /// The AttGetWidth method.
        /// </summary>
        public virtual double AttGetWidth(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AttGetWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The width is read as a double through the same cast pattern as the other getters.
            double returnValue = ((double)(this.ocx.AttGetWidth(hEnt)));
            return returnValue;
        }
        /// <summary>
        /// The AttPutWidth method.
        /// </summary>
        public virtual void AttPutWidth(int hEnt, double width)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AttPutWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // width is forwarded as given.
            this.ocx.AttPutWidth(hEnt, width);
        }
        /// <summary>
        /// The AttGetOblique method.
        /// </summary>
        public virtual double AttGetOblique(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AttGetOblique", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The angle is returned in whatever unit the control uses. No conversion happens here.
            double returnValue = ((double)(this.ocx.AttGetOblique(hEnt)));
            return returnValue;
        }
        /// <summary>
        /// The AttPutOblique method.
        /// </summary>
        public virtual void AttPutOblique(int hEnt, double angle)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AttPutOblique", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // angle is passed through without normalisation, so 370 stays 370.
            this.ocx.AttPutOblique(hEnt, angle);
        }
        /// <summary>
        /// The AttGetAlign method.
        /// </summary>
        public virtual int AttGetAlign(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AttGetAlign", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The int alignment code is returned raw.
            int returnValue = this.ocx.AttGetAlign(hEnt);
            return returnValue;
        }
        /// <summary>
        /// The AttPutAlign method.
        /// </summary>
        public virtual void AttPutAlign(int hEnt, int align)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AttPutAlign", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // align is forwarded unchecked, so out-of-range codes reach the control.
            this.ocx.AttPutAlign(hEnt, align);
        }
        /// <summary>
        /// The AttGetBackward method.
        /// </summary>
        public virtual sbyte AttGetBackward(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AttGetBackward", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The sbyte flag is returned unchanged.
            sbyte returnValue = this.ocx.AttGetBackward(hEnt);
            return returnValue;
        }
        /// <summary>
        /// The AttPutBackward method.
        /// </summary>
        public virtual void AttPutBackward(int hEnt, int bBackward)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AttPutBackward", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // bBackward is an int forwarded as is, not coerced to 0 or 1.
            this.ocx.AttPutBackward(hEnt, bBackward);
        }
        /// <summary>
        /// The AttGetUpsideDown method.
        /// </summary>
        public virtual sbyte AttGetUpsideDown(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AttGetUpsideDown", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The sbyte result is passed back without interpretation.
            sbyte returnValue = this.ocx.AttGetUpsideDown(hEnt);
            return returnValue;
        }
        /// <summary>
        /// The AttPutUpsideDown method.
        /// </summary>
        public virtual void AttPutUpsideDown(int hEnt, int bUpsideDown)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AttPutUpsideDown", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Like AttPutBackward, the int flag crosses unchanged.
            this.ocx.AttPutUpsideDown(hEnt, bUpsideDown);
        }
        /// <summary>
        /// The AttGetMode method.
        /// </summary>
        public virtual int AttGetMode(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AttGetMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The mode comes back as the control's int.
            int returnValue = this.ocx.AttGetMode(hEnt);
            return returnValue;
        }
        /// <summary>
        /// The AttPutMode method.
        /// </summary>
        public virtual void AttPutMode(int hEnt, int mode)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AttPutMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // mode is sent without validation.
            this.ocx.AttPutMode(hEnt, mode);
        }
        /// <summary>
        /// The GetEntitiesByPoint method.
        /// </summary>
        public virtual void GetEntitiesByPoint(int xwin, int ywin, ref int phEnt, ref int pnEnts, int nMax)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetEntitiesByPoint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // xwin and ywin are ints, unlike the double coordinates used elsewhere. phEnt and
            // pnEnts are ref ints that the control writes, and nMax is passed by value alongside
            // them.
            this.ocx.GetEntitiesByPoint(xwin, ywin, ref phEnt, ref pnEnts, nMax);
        }
        /// <summary>
        /// The TextGetBoxWidth method.
        /// </summary>
        public virtual double TextGetBoxWidth(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TextGetBoxWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The final wrapper follows the same guard-then-cast pattern, returning the control's
            // value as a double.
            double returnValue = ((double)(this.ocx.TextGetBoxWidth(hEnt)));
            return returnValue;
        }
    }
}
