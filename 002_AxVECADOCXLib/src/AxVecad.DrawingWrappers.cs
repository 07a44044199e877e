/*
 * Forwards the program's drawing, entity, layer, block, selection and view calls to the control
 * held in the ocx field, one wrapper per call. Each method does the same two steps: if ocx is null
 * it throws InvalidActiveXStateException with its own name and MethodInvoke, and otherwise it
 * calls the control's member of the same name with the same arguments in the same order and
 * returns that member's result unchanged. The wrappers read ocx and nothing else; they keep no
 * state between calls, cache no value and impose no order of calls. Every ref argument is handed
 * straight through, so whatever the control writes lands in the caller's variable.
 */
namespace AxVECAD_OCXLib
{
    /// <summary>
    /// The wrappers the program calls that the other pieces of AxVecad do not hold, in their style:
    /// each checks that the control is attached and forwards to it unchanged.
    /// </summary>
    public partial class AxVecad
    {
        /// <summary>
        /// The returned int is whatever ocx.AddBlock gives back; the wrapper neither checks it nor
        /// maps it, so a value the control uses to signal failure reaches the caller as is.
        /// </summary>
        public virtual int AddBlock(string szName, double x, double y, double z)
        {
            // The null test runs before ocx is touched, so calling a wrapper whose control is not
            // attached fails with a typed exception instead of a NullReferenceException from the
            // forwarded call.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddBlock", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // szName and the coordinates go through untouched, including a null or empty name,
            // which only the control can reject.
            int returnValue = this.ocx.AddBlock(szName, x, y, z);
            return returnValue;
        }
        /// <summary>
        /// Center and radius are forwarded without checks, so a zero or negative radius reaches the
        /// control unchanged.
        /// </summary>
        public virtual int AddCircle(double x, double y, double z, double radius)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddCircle", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.AddCircle(x, y, z, radius);
            return returnValue;
        }
        /// <summary>
        /// All six doubles are forwarded in declaration order; angle gets no unit conversion here,
        /// so it must already be in whatever unit the control expects.
        /// </summary>
        public virtual int AddEllipse(double x, double y, double z, double radHor, double radVer, double angle)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddEllipse", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.AddEllipse(x, y, z, radHor, radVer, angle);
            return returnValue;
        }
        /// <summary>
        /// Neither szFileName nor szPattern is checked for existence or format here; a missing file
        /// shows up only in what the control returns or throws.
        /// </summary>
        public virtual int AddHatch(string szFileName, string szPattern, double scale, double angle)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddHatch", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.AddHatch(szFileName, szPattern, scale, angle);
            return returnValue;
        }
        /// <summary>
        /// hBlock is passed as received; the wrapper does not look it up or validate it, so a stale
        /// or made-up handle is the control's to handle.
        /// </summary>
        public virtual int AddInsBlock(int hBlock, double x, double y, double z, double scale, double angle)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddInsBlock", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.AddInsBlock(hBlock, x, y, z, scale, angle);
            return returnValue;
        }
        /// <summary>
        /// color, hLinetype and lweight are forwarded as plain ints with no range check; for
        /// example a color of -1 reaches the control as -1.
        /// </summary>
        public virtual int AddLayer(string szName, int color, int hLinetype, int lweight)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddLayer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.AddLayer(szName, color, hLinetype, lweight);
            return returnValue;
        }
        /// <summary>
        /// The two endpoints travel as six separate doubles, first point then second, and that
        /// order is kept in the forwarded call, so swapping arguments at a call site reverses the
        /// line without any error.
        /// </summary>
        public virtual int AddLine(double x1, double y1, double z1, double x2, double y2, double z2)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddLine", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.AddLine(x1, y1, z1, x2, y2, z2);
            return returnValue;
        }
        /// <summary>
        /// The three strings go through verbatim; szData is not parsed or validated by this
        /// wrapper.
        /// </summary>
        public virtual int AddLinetype(string szName, string szDescr, string szData)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddLinetype", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.AddLinetype(szName, szDescr, szData);
            return returnValue;
        }
        /// <summary>
        /// angle is optional with default 0. C# copies that default into each call site at compile
        /// time, so AddMText(text, w, x, y, z, align) sends 0, and a changed default reaches a
        /// caller only after that caller is rebuilt.
        /// </summary>
        public virtual int AddMText(string szText, double width, double x, double y, double z, int align, double angle = 0)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddMText", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // All seven values, including the defaulted angle, are forwarded in one call in
            // declaration order.
            int returnValue = this.ocx.AddMText(szText, width, x, y, z, align, angle);
            return returnValue;
        }
        /// <summary>
        /// The point's coordinates are forwarded unchanged and the control's int result is returned
        /// without interpretation.
        /// </summary>
        public virtual int AddPoint(double x, double y, double z)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddPoint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.AddPoint(x, y, z);
            return returnValue;
        }
        /// <summary>
        /// bFilled is an int rather than a bool and is forwarded as is, so values other than 0 and
        /// 1 reach the control unchanged.
        /// </summary>
        public virtual int AddPolygon(int flags, int bFilled)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddPolygon", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.AddPolygon(flags, bFilled);
            return returnValue;
        }
        /// <summary>
        /// This call carries only type and bClosed; the wrapper passes no vertex data of its own,
        /// and bClosed, like bFilled, is an int forwarded without normalising.
        /// </summary>
        public virtual int AddPolyline(int type, int bClosed)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddPolyline", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.AddPolyline(type, bClosed);
            return returnValue;
        }
        /// <summary>
        /// Same forwarding as AddPolyline with one extra width argument, also passed without a
        /// range check.
        /// </summary>
        public virtual int AddPolylineW(int type, int bClosed, double width)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddPolylineW", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.AddPolylineW(type, bClosed, width);
            return returnValue;
        }
        /// <summary>
        /// Nine arguments are forwarded in the same order as declared; height, width, angle and
        /// oblique are plain doubles, so mixing up two of them at a call site compiles and runs
        /// without complaint.
        /// </summary>
        public virtual int AddText2(string szText, double x, double y, double z, int align, double height, double width, double angle, double oblique)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddText2", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.AddText2(szText, x, y, z, align, height, width, angle, oblique);
            return returnValue;
        }
        /// <summary>
        /// Returns nothing, so a vertex the control rejects cannot be detected through this
        /// wrapper's result.
        /// </summary>
        public virtual void AddVertex(double x, double y, double z)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddVertex", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The call is made for its effect alone; the wrapper stores nothing, so ClearVertices
            // below acts on the control's state only.
            this.ocx.AddVertex(x, y, z);
        }
        /// <summary>
        /// The double comes straight from the control; a handle that is not an arc yields whatever
        /// the control returns for it.
        /// </summary>
        public virtual double ArcGetCenterX(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArcGetCenterX", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            double returnValue = this.ocx.ArcGetCenterX(hEnt);
            return returnValue;
        }
        /// <summary>
        /// Mirrors ArcGetCenterX for the Y coordinate, with the same unchecked hEnt.
        /// </summary>
        public virtual double ArcGetCenterY(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArcGetCenterY", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            double returnValue = this.ocx.ArcGetCenterY(hEnt);
            return returnValue;
        }
        /// <summary>
        /// pX, pY and pZ are ref, so C# requires the caller's variables to be assigned before the
        /// call; the same variables are passed on by reference, so values the control writes appear
        /// in them after return.
        /// </summary>
        public virtual void ArcGetEndPt(int hEnt, ref double pX, ref double pY, ref double pZ)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArcGetEndPt", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ArcGetEndPt(hEnt, ref pX, ref pY, ref pZ);
        }
        /// <summary>
        /// Same ref pass-through as ArcGetEndPt, for the midpoint.
        /// </summary>
        public virtual void ArcGetMidPt(int hEnt, ref double pX, ref double pY, ref double pZ)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArcGetMidPt", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ArcGetMidPt(hEnt, ref pX, ref pY, ref pZ);
        }
        /// <summary>
        /// Same ref pass-through as ArcGetEndPt, for the start point.
        /// </summary>
        public virtual void ArcGetStartPt(int hEnt, ref double pX, ref double pY, ref double pZ)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArcGetStartPt", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ArcGetStartPt(hEnt, ref pX, ref pY, ref pZ);
        }
        /// <summary>
        /// The int type code is returned as the control gives it; the wrapper defines no names for
        /// its values.
        /// </summary>
        public virtual int ArcGetType(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArcGetType", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.ArcGetType(hEnt);
            return returnValue;
        }
        /// <summary>
        /// radius is forwarded without checks; a negative value is the control's to accept or
        /// refuse.
        /// </summary>
        public virtual void ArcPutRadius(int hEnt, double radius)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArcPutRadius", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ArcPutRadius(hEnt, radius);
        }
        /// <summary>
        /// The sbyte result is kept as a signed byte instead of being turned into a bool, so
        /// callers compare the raw value the control returned.
        /// </summary>
        public virtual sbyte BlockAddEntity(int hBlock, int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BlockAddEntity", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte returnValue = this.ocx.BlockAddEntity(hBlock, hEnt);
            return returnValue;
        }
        /// <summary>
        /// Forwards the block handle and returns the control's int unchanged.
        /// </summary>
        public virtual int BlockGetID(int hBlock)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BlockGetID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.BlockGetID(hBlock);
            return returnValue;
        }
        /// <summary>
        /// Takes no arguments and returns nothing; any effect is inside the control.
        /// </summary>
        public virtual void ClearVertices()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClearVertices", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ClearVertices();
        }
        /// <summary>
        /// bErase defaults to 1 and, as with AddMText, the default is baked into each call site, so
        /// EntityErase(h) sends 1 while EntityErase(h, 0) forwards 0.
        /// </summary>
        public virtual sbyte EntityErase(int hEnt, int bErase = 1)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityErase", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte returnValue = this.ocx.EntityErase(hEnt, bErase);
            return returnValue;
        }
        /// <summary>
        /// Entity getters from here on all forward one handle and return the control's value
        /// untouched.
        /// </summary>
        public virtual int EntityGetColor(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityGetColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.EntityGetColor(hEnt);
            return returnValue;
        }
        public virtual int EntityGetLayerID(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityGetLayerID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.EntityGetLayerID(hEnt);
            return returnValue;
        }
        /// <summary>
        /// Returns the count as given; the wrapper does not cache it, so each call asks the control
        /// again.
        /// </summary>
        public virtual int EntityGetNumPaths(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityGetNumPaths", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.EntityGetNumPaths(hEnt);
            return returnValue;
        }
        /// <summary>
        /// iPath is not bounded against EntityGetNumPaths here; an out-of-range index goes to the
        /// control as is.
        /// </summary>
        public virtual int EntityGetPathSize(int hEnt, int iPath)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityGetPathSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.EntityGetPathSize(hEnt, iPath);
            return returnValue;
        }
        /// <summary>
        /// The type code is returned raw, with no mapping to a .NET enum.
        /// </summary>
        public virtual int EntityGetType(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityGetType", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.EntityGetType(hEnt);
            return returnValue;
        }
        /// <summary>
        /// Only X and Y come back by ref, plus an sbyte status; iVer is forwarded without a bounds
        /// check.
        /// </summary>
        public virtual sbyte EntityGetVer(int hEnt, int iVer, ref double pX, ref double pY)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityGetVer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte returnValue = this.ocx.EntityGetVer(hEnt, iVer, ref pX, ref pY);
            return returnValue;
        }
        /// <summary>
        /// Visibility comes back as sbyte, not bool, mirroring the int bVisible taken by
        /// EntityPutVisible.
        /// </summary>
        public virtual sbyte EntityGetVisible(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityGetVisible", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte returnValue = this.ocx.EntityGetVisible(hEnt);
            return returnValue;
        }
        /// <summary>
        /// dX, dY and dZ are forwarded as given; the wrapper adds them to nothing and keeps no
        /// position of its own.
        /// </summary>
        public virtual void EntityMove(int hEnt, double dX, double dY, double dZ)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityMove", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.EntityMove(hEnt, dX, dY, dZ);
        }
        /// <summary>
        /// color is an int forwarded without range checks, as in AddLayer.
        /// </summary>
        public virtual void EntityPutColor(int hEnt, int color)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityPutColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.EntityPutColor(hEnt, color);
        }
        /// <summary>
        /// bFilled is forwarded as an int, so values other than 0 and 1 reach the control
        /// unchanged.
        /// </summary>
        public virtual void EntityPutFilled(int hEnt, int bFilled)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityPutFilled", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.EntityPutFilled(hEnt, bFilled);
        }
        /// <summary>
        /// bVisible is forwarded as an int with no normalising to 0 or 1.
        /// </summary>
        public virtual void EntityPutVisible(int hEnt, int bVisible)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityPutVisible", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.EntityPutVisible(hEnt, bVisible);
        }
        /// <summary>
        /// command is an int forwarded with no mapping; its meaning is entirely the control's.
        /// </summary>
        public virtual int Execute(int command)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Execute", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.Execute(command);
            return returnValue;
        }
        /// <summary>
        /// szFileName is not checked for a valid path or writable folder; failure surfaces only in
        /// the sbyte result or an exception from the control.
        /// </summary>
        public virtual sbyte FileSaveAs(string szFileName)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FileSaveAs", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte returnValue = this.ocx.FileSaveAs(szFileName);
            return returnValue;
        }
        /// <summary>
        /// Lookup by name is done by the control; the wrapper does not trim or change case of
        /// szName.
        /// </summary>
        public virtual int GetBlockByName(string szName)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetBlockByName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.GetBlockByName(szName);
            return returnValue;
        }
        /// <summary>
        /// Reads the scale from the control each time; nothing is cached, so a value set through
        /// PutDistScale is visible on the next call.
        /// </summary>
        public virtual double GetDistScale()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetDistScale", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            double returnValue = this.ocx.GetDistScale();
            return returnValue;
        }
        /// <summary>
        /// Takes no arguments; whatever cursor state the result depends on is held by the control,
        /// not by this wrapper.
        /// </summary>
        public virtual int GetEntityByCursor()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetEntityByCursor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.GetEntityByCursor();
            return returnValue;
        }
        /// <summary>
        /// ptr is an int forwarded unchanged; together with SelGetFirstPtr and SelGetNextPtr it
        /// lets the caller turn a selection pointer into an entity handle without the wrapper
        /// holding either.
        /// </summary>
        public virtual int GetEntityByPtr(int ptr)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetEntityByPtr", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.GetEntityByPtr(ptr);
            return returnValue;
        }
        /// <summary>
        /// Starts a layer walk; the wrapper keeps no cursor, so the caller must pass each returned
        /// handle into GetNextLayer to continue.
        /// </summary>
        public virtual int GetFirstLayer()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetFirstLayer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.GetFirstLayer();
            return returnValue;
        }
        /// <summary>
        /// iD is forwarded unchanged and the control's int result is returned without
        /// interpretation.
        /// </summary>
        public virtual int GetLayerByID(int iD)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetLayerByID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.GetLayerByID(iD);
            return returnValue;
        }
        public virtual int GetLayerByName(string szName)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetLayerByName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.GetLayerByName(szName);
            return returnValue;
        }
        /// <summary>
        /// Lookup by name is done entirely by the control; szName is passed verbatim.
        /// </summary>
        public virtual int GetLinetypeByName(string szName)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetLinetypeByName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.GetLinetypeByName(szName);
            return returnValue;
        }
        /// <summary>
        /// Continues the walk begun with GetFirstLayer from the handle the caller passes in; how
        /// the end is signalled is decided by the control and passed back untouched.
        /// </summary>
        public virtual int GetNextLayer(int hLayer)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetNextLayer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.GetNextLayer(hLayer);
            return returnValue;
        }
        /// <summary>
        /// The three InsBlockPutScale wrappers differ only in the control member they call; each
        /// forwards scale without a check for zero or negative values.
        /// </summary>
        public virtual void InsBlockPutScaleX(int hEnt, double scale)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InsBlockPutScaleX", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.InsBlockPutScaleX(hEnt, scale);
        }
        public virtual void InsBlockPutScaleY(int hEnt, double scale)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InsBlockPutScaleY", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.InsBlockPutScaleY(hEnt, scale);
        }
        public virtual void InsBlockPutScaleZ(int hEnt, double scale)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InsBlockPutScaleZ", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.InsBlockPutScaleZ(hEnt, scale);
        }
        /// <summary>
        /// Starts an entity walk over one layer; as with layers, the position lives in the handles
        /// the caller passes back, not in this wrapper.
        /// </summary>
        public virtual int LayerGetFirstEntity(int hLayer)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LayerGetFirstEntity", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.LayerGetFirstEntity(hLayer);
            return returnValue;
        }
        /// <summary>
        /// The string comes back as given; a null from the control is returned as null.
        /// </summary>
        public virtual string LayerGetName(int hLayer)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LayerGetName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string returnValue = this.ocx.LayerGetName(hLayer);
            return returnValue;
        }
        /// <summary>
        /// Both the layer and the current entity are passed back in, so the walk needs no state in
        /// the wrapper and several walks can run at once through the same wrapper.
        /// </summary>
        public virtual int LayerGetNextEntity(int hLayer, int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LayerGetNextEntity", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.LayerGetNextEntity(hLayer, hEnt);
            return returnValue;
        }
        /// <summary>
        /// color is forwarded as an int with no range check, like EntityPutColor.
        /// </summary>
        public virtual void LayerPutColor(int hLayer, int color)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LayerPutColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.LayerPutColor(hLayer, color);
        }
        /// <summary>
        /// Same ref pass-through as the arc point getters; the caller's three variables receive
        /// what the control writes.
        /// </summary>
        public virtual void LineGetPoint1(int hEnt, ref double pX, ref double pY, ref double pZ)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LineGetPoint1", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.LineGetPoint1(hEnt, ref pX, ref pY, ref pZ);
        }
        public virtual void LineGetPoint2(int hEnt, ref double pX, ref double pY, ref double pZ)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LineGetPoint2", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.LineGetPoint2(hEnt, ref pX, ref pY, ref pZ);
        }
        /// <summary>
        /// The new first point is forwarded as three doubles; LinePutPoint2 below does the same for
        /// the second point.
        /// </summary>
        public virtual void LinePutPoint1(int hEnt, double x, double y, double z)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LinePutPoint1", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.LinePutPoint1(hEnt, x, y, z);
        }
        public virtual void LinePutPoint2(int hEnt, double x, double y, double z)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LinePutPoint2", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.LinePutPoint2(hEnt, x, y, z);
        }
        /// <summary>
        /// The alignment code is returned raw, the same int form that AddMText and MTextPutAlign
        /// take.
        /// </summary>
        public virtual int MTextGetAlign(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MTextGetAlign", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.MTextGetAlign(hEnt);
            return returnValue;
        }
        /// <summary>
        /// The angle is returned exactly as the control reports it, with no unit conversion.
        /// </summary>
        public virtual double MTextGetAngle(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MTextGetAngle", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            double returnValue = this.ocx.MTextGetAngle(hEnt);
            return returnValue;
        }
        /// <summary>
        /// Same ref pass-through as the other point getters, for the MText insertion point.
        /// </summary>
        public virtual void MTextGetPoint(int hEnt, ref double pX, ref double pY, ref double pZ)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MTextGetPoint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.MTextGetPoint(hEnt, ref pX, ref pY, ref pZ);
        }
        /// <summary>
        /// align is forwarded as an int with no check that it is a known code.
        /// </summary>
        public virtual void MTextPutAlign(int hEnt, int align)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MTextPutAlign", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.MTextPutAlign(hEnt, align);
        }
        public virtual void MTextPutAngle(int hEnt, double angle)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MTextPutAngle", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.MTextPutAngle(hEnt, angle);
        }
        /// <summary>
        /// x, y and z are forwarded unchanged; the wrapper keeps no copy of the position.
        /// </summary>
        public virtual void MTextPutPoint(int hEnt, double x, double y, double z)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MTextPutPoint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.MTextPutPoint(hEnt, x, y, z);
        }
        /// <summary>
        /// szText goes through verbatim, including null or empty strings.
        /// </summary>
        public virtual void MTextPutText(int hEnt, string szText)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MTextPutText", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.MTextPutText(hEnt, szText);
        }
        /// <summary>
        /// Returns the control's vertex count; nothing is cached, so a later PlinePutVer or
        /// AddVertex is reflected on the next call.
        /// </summary>
        public virtual int PlineGetNumVers(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlineGetNumVers", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.PlineGetNumVers(hEnt);
            return returnValue;
        }
        /// <summary>
        /// iVer is not checked against PlineGetNumVers here; the sbyte result is the only sign the
        /// wrapper passes back of an index the control refused.
        /// </summary>
        public virtual sbyte PlineGetVer(int hEnt, int iVer, ref double pX, ref double pY, ref double pZ)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlineGetVer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte returnValue = this.ocx.PlineGetVer(hEnt, iVer, ref pX, ref pY, ref pZ);
            return returnValue;
        }
        /// <summary>
        /// Writes one vertex by index; as with PlineGetVer, the bounds check, if any, is the
        /// control's.
        /// </summary>
        public virtual sbyte PlinePutVer(int hEnt, int iVer, double x, double y, double z)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlinePutVer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte returnValue = this.ocx.PlinePutVer(hEnt, iVer, x, y, z);
            return returnValue;
        }
        /// <summary>
        /// width is forwarded without range checks, like the width of AddPolylineW.
        /// </summary>
        public virtual void PlinePutWidth(int hEnt, double width)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlinePutWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.PlinePutWidth(hEnt, width);
        }
        /// <summary>
        /// mode is forwarded as an int and the control's int result returned as is.
        /// </summary>
        public virtual int Purge(int mode)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Purge", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.Purge(mode);
            return returnValue;
        }
        /// <summary>
        /// scale goes to the control unchanged; a zero or negative value is not caught here.
        /// </summary>
        public virtual void PutDistScale(double scale)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PutDistScale", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.PutDistScale(scale);
        }
        /// <summary>
        /// Takes no arguments; the wrapper does not decide when to call it, so callers that change
        /// entities choose when to regenerate.
        /// </summary>
        public virtual void Regen()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Regen", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Regen();
        }
        /// <summary>
        /// regCode is forwarded unchanged and nothing is returned, so its effect cannot be read
        /// back through this wrapper.
        /// </summary>
        public virtual void Registration(int regCode)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Registration", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Registration(regCode);
        }
        /// <summary>
        /// The Sel wrappers that follow take the selection as held by the control and forward only
        /// the arguments shown.
        /// </summary>
        public virtual void SelClear()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelClear", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SelClear();
        }
        public virtual void SelCopy()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelCopy", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SelCopy();
        }
        public virtual void SelErase()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelErase", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SelErase();
        }
        /// <summary>
        /// Starts a walk over the selection; the wrapper holds no position, so the caller feeds
        /// each returned pointer into SelGetNextPtr.
        /// </summary>
        public virtual int SelGetFirstPtr()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelGetFirstPtr", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.SelGetFirstPtr();
            return returnValue;
        }
        /// <summary>
        /// Continues from the ptr the caller passes back; the value that ends the walk is whatever
        /// the control returns.
        /// </summary>
        public virtual int SelGetNextPtr(int ptr)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelGetNextPtr", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.SelGetNextPtr(ptr);
            return returnValue;
        }
        /// <summary>
        /// delta is forwarded unchanged; the wrapper does not check that it is positive.
        /// </summary>
        public virtual void SelJoin(double delta)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelJoin", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SelJoin(delta);
        }
        /// <summary>
        /// The offsets are forwarded as three doubles in X, Y, Z order, matching EntityMove.
        /// </summary>
        public virtual void SelMove(double dX, double dY, double dZ)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelMove", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SelMove(dX, dY, dZ);
        }
        /// <summary>
        /// The rotation center and angle are forwarded in the order x, y, z, angle; swapping angle
        /// with a coordinate at a call site compiles without error.
        /// </summary>
        public virtual void SelRotate(double x, double y, double z, double angle)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelRotate", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SelRotate(x, y, z, angle);
        }
        /// <summary>
        /// bSelect is an int forwarded as is, and the int count or code the control returns comes
        /// back unchanged.
        /// </summary>
        public virtual int SelectByPage(int bSelect)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelectByPage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.SelectByPage(bSelect);
            return returnValue;
        }
        /// <summary>
        /// hPolygon, bInside and bSelect are all ints forwarded as received; the wrapper does not
        /// check that hPolygon names a polygon.
        /// </summary>
        public virtual int SelectByPolygon(int hPolygon, int bInside, int bSelect)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelectByPolygon", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.SelectByPolygon(hPolygon, bInside, bSelect);
            return returnValue;
        }
        /// <summary>
        /// Returns the control's sbyte status for one entity; bSelect is forwarded without
        /// normalising to 0 or 1.
        /// </summary>
        public virtual sbyte SelectEntity(int hEnt, int bSelect)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelectEntity", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte returnValue = this.ocx.SelectEntity(hEnt, bSelect);
            return returnValue;
        }
        /// <summary>
        /// Sets the current layer by id; the sbyte result is returned raw, as with the by-name
        /// variant below.
        /// </summary>
        public virtual sbyte SetCurLayerByID(int iD)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCurLayerByID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte returnValue = this.ocx.SetCurLayerByID(iD);
            return returnValue;
        }
        public virtual sbyte SetCurLayerByName(string szName)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCurLayerByName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte returnValue = this.ocx.SetCurLayerByName(szName);
            return returnValue;
        }
        /// <summary>
        /// szName is passed verbatim; whether an unknown name fails is told only by the sbyte
        /// result.
        /// </summary>
        public virtual sbyte SetCurLinetypeByName(string szName)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCurLinetypeByName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte returnValue = this.ocx.SetCurLinetypeByName(szName);
            return returnValue;
        }
        /// <summary>
        /// value is forwarded unchanged and nothing is returned; any use of it is inside the
        /// control.
        /// </summary>
        public virtual void SetReturnInt(int value)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetReturnInt", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetReturnInt(value);
        }
        /// <summary>
        /// The text alignment code is returned raw, in the same int form TextPutAlign takes.
        /// </summary>
        public virtual int TextGetAlign(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TextGetAlign", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.TextGetAlign(hEnt);
            return returnValue;
        }
        /// <summary>
        /// The angle is returned as the control reports it, with no unit conversion.
        /// </summary>
        public virtual double TextGetAngle(int hEnt)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TextGetAngle", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            double returnValue = this.ocx.TextGetAngle(hEnt);
            return returnValue;
        }
        /// <summary>
        /// align is forwarded as an int with no check against known codes.
        /// </summary>
        public virtual void TextPutAlign(int hEnt, int align)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TextPutAlign", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.TextPutAlign(hEnt, align);
        }
        /// <summary>
        /// angle is forwarded without normalising, so 370 reaches the control as 370, not 10.
        /// </summary>
        public virtual void TextPutAngle(int hEnt, double angle)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TextPutAngle", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.TextPutAngle(hEnt, angle);
        }
        /// <summary>
        /// The rectangle is passed as left, bottom, right, top, in that order; the wrapper does not
        /// check that left is below right or bottom below top, so swapped edges reach the control
        /// unchanged.
        /// </summary>
        public virtual void ViewRect(double left, double bottom, double right, double top)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ViewRect", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ViewRect(left, bottom, right, top);
        }
    }
}
