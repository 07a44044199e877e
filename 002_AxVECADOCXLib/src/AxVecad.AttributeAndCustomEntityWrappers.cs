/*
 * Exposes drawing operations of the control held in the shared ocx field as public virtual methods
 * of the AxVecad AxHost wrapper, covering colours, entity traversal, navigation, custom entities,
 * attributes, descriptions, view and dimensions. Every method takes the same path: it reads ocx,
 * throws AxHost.InvalidActiveXStateException naming itself with kind MethodInvoke when that field
 * is null, and otherwise forwards its arguments unchanged to the same-named method on ocx. Results
 * come back with no conversion. No state is kept here besides ocx, so any ordering between calls
 * is enforced, if at all, by the object behind ocx.
 */
namespace AxVECAD_OCXLib
{
    using System.Windows.Forms;


    public partial class AxVecad : AxHost
    {
        /// <summary>
        /// Returns the control's grid level as is. Like every wrapper in this class it refuses to
        /// run while ocx is null, so the call never reaches a missing object. Being virtual, a
        /// subclass can override it to intercept or log the call.
        /// </summary>
        public virtual int GridGetLevel()
        {
            if (this.ocx == null)
            {
                // The first argument is a literal copy of the method name shown in the exception.
                // Because it is a plain string, renaming the method without editing the literal
                // leaves the message pointing at the old name; this holds for every wrapper below.
                throw new AxHost.InvalidActiveXStateException("GridGetLevel", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.GridGetLevel();
            return num;
        }

        /// <summary>
        /// Forwards the colour as a raw int with no range check, so whatever encoding the control
        /// expects must be supplied by the caller.
        /// </summary>
        public virtual void SetCurColor(int color)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetCurColor", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetCurColor(color);
        }

        /// <summary>
        /// Reads the current colour from ocx on every call. Nothing is cached in this class, so a
        /// value set through SetCurColor is seen here only as far as the control keeps it.
        /// </summary>
        public virtual int GetCurColor()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetCurColor", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.GetCurColor();
            return num;
        }

        /// <summary>
        /// Line weight is passed through as a raw int, with no validation or unit conversion added
        /// here.
        /// </summary>
        public virtual void SetCurLweight(int lweight)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetCurLweight", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetCurLweight(lweight);
        }

        /// <summary>
        /// Counterpart of SetCurLweight; the value comes straight from ocx each time, since no copy
        /// is stored in this class.
        /// </summary>
        public virtual int GetCurLweight()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetCurLweight", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.GetCurLweight();
            return num;
        }

        /// <summary>
        /// Takes an index and a packed RGB int and returns the control's int result unchanged. The
        /// wrapper does not interpret that result, so callers decide what counts as success.
        /// </summary>
        public virtual int SetColor(int iColor, int colorRGB)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetColor", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.SetColor(iColor, colorRGB);
            return num;
        }

        /// <summary>
        /// Looks up the colour held at iColor. Out-of-range indices are not rejected here and are
        /// handled entirely by the control.
        /// </summary>
        public virtual int GetColor(int iColor)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetColor", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.GetColor(iColor);
            return num;
        }

        /// <summary>
        /// Reverse direction of GetColor: given an RGB value, it returns whatever int the control
        /// reports. What comes back when no entry matches is decided by the control.
        /// </summary>
        public virtual int SeekColor(int colorRGB)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SeekColor", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.SeekColor(colorRGB);
            return num;
        }

        /// <summary>
        /// Returns sbyte rather than bool, so callers must compare the raw value themselves.
        /// szFileName is forwarded as given, including null or relative paths.
        /// </summary>
        public virtual sbyte LoadColors(string szFileName)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("LoadColors", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte num = this.ocx.LoadColors(szFileName);
            return num;
        }

        /// <summary>
        /// Mirror of LoadColors that uses the same file-name argument and the same raw sbyte result
        /// convention.
        /// </summary>
        public virtual sbyte SaveColors(string szFileName)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SaveColors", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte num = this.ocx.SaveColors(szFileName);
            return num;
        }

        /// <summary>
        /// Starts an entity walk; the int handle returned here is the value to pass into
        /// GetNextEntity.
        /// </summary>
        public virtual int GetFirstEntity()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetFirstEntity", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.GetFirstEntity();
            return num;
        }

        /// <summary>
        /// Each call takes the previous handle and returns the following one. The wrapper keeps no
        /// cursor, so the caller's loop must carry hEnt itself and stop on whatever end value the
        /// control returns. Example: h = GetFirstEntity(), then h = GetNextEntity(h) repeatedly.
        /// </summary>
        public virtual int GetNextEntity(int hEnt)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetNextEntity", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.GetNextEntity(hEnt);
            return num;
        }

        /// <summary>
        /// pnOutEnts and pFirstID are ref, so C# requires the caller to initialise both before the
        /// call. Whatever the control writes into them is visible in the caller's variables after
        /// the call returns, alongside the sbyte result.
        /// </summary>
        public virtual sbyte EntityExplode(int hEnt, ref int pnOutEnts, ref int pFirstID)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("EntityExplode", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte num = this.ocx.EntityExplode(hEnt, ref pnOutEnts, ref pFirstID);
            return num;
        }

        /// <summary>
        /// Moves grip iGrip of entity hEnt to the given point. Nothing is returned, so the new
        /// position can only be checked afterwards, for example by reading it with EntityGetGrip.
        /// </summary>
        public virtual void EntityMoveGrip(int hEnt, int iGrip, double dX, double dY, double dZ)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("EntityMoveGrip", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.EntityMoveGrip(hEnt, iGrip, dX, dY, dZ);
        }

        /// <summary>
        /// Reads a grip position into three caller-owned doubles, which must be initialised because
        /// they are ref. The sbyte result comes back unchanged alongside them.
        /// </summary>
        public virtual sbyte EntityGetGrip(int hEnt, int iGrip, ref double pDX, ref double pDY, ref double pDZ)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("EntityGetGrip", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte num = this.ocx.EntityGetGrip(hEnt, iGrip, ref pDX, ref pDY, ref pDZ);
            return num;
        }

        /// <summary>
        /// hwParent is typed int, so a caller holding an IntPtr window handle must convert it
        /// before the call. The five layout and flag ints are forwarded in declared order, and the
        /// created result returns as an int.
        /// </summary>
        public virtual int NavCreate(int hwParent, int left, int top, int width, int height, int flags)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("NavCreate", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.NavCreate(hwParent, left, top, width, height, flags);
            return num;
        }

        /// <summary>
        /// Uses the same left, top, width, height layout as NavCreate but takes no parent or flags;
        /// since all four are ints, swapping them still compiles.
        /// </summary>
        public virtual void NavResize(int left, int top, int width, int height)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("NavResize", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.NavResize(left, top, width, height);
        }

        /// <summary>
        /// Reads parameter iParam of the navigation window. Which indices are valid is not checked
        /// here.
        /// </summary>
        public virtual int NavGetParam(int iParam)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("NavGetParam", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.NavGetParam(iParam);
            return num;
        }

        /// <summary>
        /// Returns the int result of the control's SetParam unchanged; param and value are opaque
        /// to this wrapper.
        /// </summary>
        public virtual int SetParam(int param, int value)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetParam", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.SetParam(param, value);
            return num;
        }

        /// <summary>
        /// Paired with SetParam. Each call queries ocx afresh rather than returning a remembered
        /// value.
        /// </summary>
        public virtual int GetParam(int param)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetParam", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.GetParam(param);
            return num;
        }

        /// <summary>
        /// bSelected is an int flag rather than bool, so callers pass the numeric value the control
        /// expects. step and angle are forwarded without validation.
        /// </summary>
        public virtual int Engrave(int bSelected, string szBlockName, double step, double angle)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("Engrave", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.Engrave(bSelected, szBlockName, step, angle);
            return num;
        }

        /// <summary>
        /// The sbyte result is returned unchanged, so callers compare it themselves instead of
        /// receiving a bool.
        /// </summary>
        public virtual sbyte EntityGetSelected(int hEnt)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("EntityGetSelected", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte num = this.ocx.EntityGetSelected(hEnt);
            return num;
        }

        /// <summary>
        /// Get half of a border-colour pair for one entity handle; the value is read from the
        /// control each time.
        /// </summary>
        public virtual int EntityGetBordColor(int hEnt)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("EntityGetBordColor", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.EntityGetBordColor(hEnt);
            return num;
        }

        /// <summary>
        /// Put half of the pair. It returns nothing, so a failed write cannot be detected through
        /// this method.
        /// </summary>
        public virtual void EntityPutBordColor(int hEnt, int color)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("EntityPutBordColor", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.EntityPutBordColor(hEnt, color);
        }

        /// <summary>
        /// command is a raw int code forwarded as is; its meaning lives in the control, not in this
        /// class.
        /// </summary>
        public virtual int Execute2(int command)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("Execute2", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.Execute2(command);
            return num;
        }

        /// <summary>
        /// The point is given as the doubles xdisp and ydisp, and the matching handle comes back as
        /// an int. How a miss is reported is decided by the control.
        /// </summary>
        public virtual int GetEntityByPointIn(double xdisp, double ydisp)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetEntityByPointIn", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.GetEntityByPointIn(xdisp, ydisp);
            return num;
        }

        /// <summary>
        /// Seven arguments go through in declared order. start and len are both doubles and color
        /// and width are both ints, so swapping either pair still compiles and reaches the control
        /// unnoticed.
        /// </summary>
        public virtual sbyte SetPlineMark(int iD, int hEnt, double start, double len, int color, int width, int bBlink)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetPlineMark", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte num = this.ocx.SetPlineMark(iD, hEnt, start, len, color, width, bBlink);
            return num;
        }

        /// <summary>
        /// pData is a ref to a single int and nBytes a separate count. The wrapper neither reads
        /// pData nor relates nBytes to it; both are left to the control, which returns the int
        /// result.
        /// </summary>
        public virtual int AddCustom(int custType, ref int pData, int nBytes)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AddCustom", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.AddCustom(custType, ref pData, nBytes);
            return num;
        }

        public virtual int CustomGetType(int hEnt)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CustomGetType", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.CustomGetType(hEnt);
            return num;
        }

        /// <summary>
        /// Same ref-plus-count shape as AddCustom, applied to an existing entity hEnt instead of
        /// creating one.
        /// </summary>
        public virtual void CustomPutData(int hEnt, ref int pData, int nBytes)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CustomPutData", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CustomPutData(hEnt, ref pData, nBytes);
        }

        /// <summary>
        /// Unlike CustomPutData, no byte count is passed. CustomGetSize is the method in this class
        /// that reports a size for hEnt, and the control writes through the pData reference.
        /// </summary>
        public virtual void CustomGetData(int hEnt, ref int pData)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CustomGetData", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CustomGetData(hEnt, ref pData);
        }

        public virtual int CustomGetSize(int hEnt)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CustomGetSize", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.CustomGetSize(hEnt);
            return num;
        }

        /// <summary>
        /// AddCustProp, SetCustProp and SetCustPropMode all take the same idProp parameter. This
        /// one also forwards name, value and valType, returning the raw sbyte result.
        /// </summary>
        public virtual sbyte AddCustProp(int idProp, string szName, string szValue, int valType)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AddCustProp", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte num = this.ocx.AddCustProp(idProp, szName, szValue, valType);
            return num;
        }

        public virtual sbyte SetCustProp(int idProp, string szValue)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetCustProp", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte num = this.ocx.SetCustProp(idProp, szValue);
            return num;
        }

        /// <summary>
        /// bReadOnly is an int flag forwarded without any conversion from bool.
        /// </summary>
        public virtual sbyte SetCustPropMode(int idProp, int bReadOnly)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetCustPropMode", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte num = this.ocx.SetCustPropMode(idProp, bReadOnly);
            return num;
        }

        /// <summary>
        /// Returns nothing, so unlike SetParam there is no result to check after setting a drawing
        /// parameter.
        /// </summary>
        public virtual void DrawSet(int param, int value)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("DrawSet", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DrawSet(param, value);
        }

        /// <summary>
        /// Adds one vertex per call. This class keeps no vertex list, so any accumulation between
        /// DrawAddVertex and DrawPolyline or DrawPolygon happens inside the control.
        /// </summary>
        public virtual void DrawAddVertex(double x, double y, double z)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("DrawAddVertex", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DrawAddVertex(x, y, z);
        }

        public virtual void DrawPolyline()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("DrawPolyline", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DrawPolyline();
        }

        public virtual void DrawPolygon()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("DrawPolygon", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DrawPolygon();
        }

        /// <summary>
        /// pgonSize is a ref to one int and nPgons a separate count; the wrapper passes both
        /// straight through without reading them.
        /// </summary>
        public virtual void DrawPolyPolygon(ref int pgonSize, int nPgons)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("DrawPolyPolygon", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DrawPolyPolygon(ref pgonSize, nPgons);
        }

        /// <summary>
        /// Takes two endpoints as six doubles in x, y, z order for each point.
        /// </summary>
        public virtual void DrawLine(double x1, double y1, double z1, double x2, double y2, double z2)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("DrawLine", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DrawLine(x1, y1, z1, x2, y2, z2);
        }

        public virtual void CmdPromptAdd(string szValue)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CmdPromptAdd", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CmdPromptAdd(szValue);
        }

        /// <summary>
        /// Returns a string produced by the control for an int value. Nothing is cached, so each
        /// call reaches ocx.
        /// </summary>
        public virtual string GetVBString(int value)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetVBString", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string str = this.ocx.GetVBString(value);
            return str;
        }

        /// <summary>
        /// Set half of a default-directory pair; the string is held only by the control, not in
        /// this class.
        /// </summary>
        public virtual void SetDefaultDir(string szDir)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetDefaultDir", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetDefaultDir(szDir);
        }

        /// <summary>
        /// Reads the directory back from ocx each time; no local copy exists.
        /// </summary>
        public virtual string GetDefaultDir()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetDefaultDir", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string str = this.ocx.GetDefaultDir();
            return str;
        }

        /// <summary>
        /// hwCbox, like hwParent in NavCreate, is an int handle that the caller must supply already
        /// converted.
        /// </summary>
        public virtual void CboxSetActive(int cbType, int hwCbox)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CboxSetActive", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CboxSetActive(cbType, hwCbox);
        }

        /// <summary>
        /// Returns the new attribute's int handle as given by the control. Tag, default value and
        /// position are forwarded without checks.
        /// </summary>
        public virtual int AddAttrib(string szTag, string szDefValue, double x, double y, double z)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AddAttrib", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.AddAttrib(szTag, szDefValue, x, y, z);
            return num;
        }

        /// <summary>
        /// Returns an sbyte answer for a block handle. InsBlockHasAttribs further down has the same
        /// shape but takes an entity handle.
        /// </summary>
        public virtual sbyte BlockHasAttribs(int hBlock)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("BlockHasAttribs", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte num = this.ocx.BlockHasAttribs(hBlock);
            return num;
        }

        /// <summary>
        /// Looks up by block handle and tag string; matching rules for szTag belong to the control.
        /// </summary>
        public virtual int BlockGetAttrib(int hBlock, string szTag)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("BlockGetAttrib", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.BlockGetAttrib(hBlock, szTag);
            return num;
        }

        public virtual sbyte InsBlockHasAttribs(int hEnt)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("InsBlockHasAttribs", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte num = this.ocx.InsBlockHasAttribs(hEnt);
            return num;
        }

        /// <summary>
        /// Starts an attribute walk over the entity hEnt; the returned handle feeds
        /// InsBlockGetNextAtt.
        /// </summary>
        public virtual int InsBlockGetFirstAtt(int hEnt)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("InsBlockGetFirstAtt", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.InsBlockGetFirstAtt(hEnt);
            return num;
        }

        /// <summary>
        /// Both the entity and the previous attribute handle are needed on every step, since
        /// nothing is stored here. Example: a = InsBlockGetFirstAtt(e), then a =
        /// InsBlockGetNextAtt(e, a).
        /// </summary>
        public virtual int InsBlockGetNextAtt(int hEnt, int hAtt)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("InsBlockGetNextAtt", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.InsBlockGetNextAtt(hEnt, hAtt);
            return num;
        }

        /// <summary>
        /// Get half of a style-id pair for an attribute handle, returned as a raw int.
        /// </summary>
        public virtual int AttGetStyleID(int hEnt)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AttGetStyleID", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.AttGetStyleID(hEnt);
            return num;
        }

        public virtual void AttPutStyleID(int hEnt, int iD)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AttPutStyleID", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AttPutStyleID(hEnt, iD);
        }

        /// <summary>
        /// The three ref doubles must be initialised by the caller before the call; the control
        /// writes the position into them.
        /// </summary>
        public virtual void AttGetPoint(int hEnt, ref double pX, ref double pY, ref double pZ)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AttGetPoint", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AttGetPoint(hEnt, ref pX, ref pY, ref pZ);
        }

        /// <summary>
        /// Write counterpart of AttGetPoint, taking plain doubles instead of refs.
        /// </summary>
        public virtual void AttPutPoint(int hEnt, double x, double y, double z)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AttPutPoint", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AttPutPoint(hEnt, x, y, z);
        }

        /// <summary>
        /// Tag, prompt, default value and value all share one shape: the getter returns the
        /// control's string and the putter forwards the given string with no null check.
        /// </summary>
        public virtual string AttGetTag(int hEnt)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AttGetTag", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string str = this.ocx.AttGetTag(hEnt);
            return str;
        }

        public virtual void AttPutTag(int hEnt, string szTag)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AttPutTag", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AttPutTag(hEnt, szTag);
        }

        public virtual string AttGetPrompt(int hEnt)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AttGetPrompt", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string str = this.ocx.AttGetPrompt(hEnt);
            return str;
        }

        public virtual void AttPutPrompt(int hEnt, string szPrompt)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AttPutPrompt", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AttPutPrompt(hEnt, szPrompt);
        }

        public virtual string AttGetDefValue(int hEnt)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AttGetDefValue", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string str = this.ocx.AttGetDefValue(hEnt);
            return str;
        }

        public virtual void AttPutDefValue(int hEnt, string szDefValue)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AttPutDefValue", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AttPutDefValue(hEnt, szDefValue);
        }

        public virtual string AttGetValue(int hEnt)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AttGetValue", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string str = this.ocx.AttGetValue(hEnt);
            return str;
        }

        public virtual void AttPutValue(int hEnt, string szValue)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AttPutValue", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AttPutValue(hEnt, szValue);
        }

        /// <summary>
        /// The angle is a raw double; whatever unit the control uses applies, as no conversion
        /// happens here.
        /// </summary>
        public virtual double AttGetAngle(int hEnt)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AttGetAngle", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            double num = this.ocx.AttGetAngle(hEnt);
            return num;
        }

        public virtual void AttPutAngle(int hEnt, double angle)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AttPutAngle", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AttPutAngle(hEnt, angle);
        }

        /// <summary>
        /// This class offers only a getter for attribute height, with no matching put method.
        /// </summary>
        public virtual double AttGetHeight(int hEnt)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AttGetHeight", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            double num = this.ocx.AttGetHeight(hEnt);
            return num;
        }

        /// <summary>
        /// Returns the description string from the control. GetDescrLen reports a length
        /// independently through a separate call.
        /// </summary>
        public virtual string GetDescr()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetDescr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string str = this.ocx.GetDescr();
            return str;
        }

        public virtual int GetDescrLen()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetDescrLen", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.GetDescrLen();
            return num;
        }

        /// <summary>
        /// Takes the text plus a separate len, and the wrapper does not compare len with str.Length
        /// before forwarding both.
        /// </summary>
        public virtual void PutDescr(string str, int len)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("PutDescr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.PutDescr(str, len);
        }

        /// <summary>
        /// Layer-level version of GetDescr, keyed by hLayer.
        /// </summary>
        public virtual string LayerGetDescr(int hLayer)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("LayerGetDescr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string str = this.ocx.LayerGetDescr(hLayer);
            return str;
        }

        public virtual int LayerGetDescrLen(int hLayer)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("LayerGetDescrLen", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.LayerGetDescrLen(hLayer);
            return num;
        }

        /// <summary>
        /// Like PutDescr, the string and its length travel separately and are not checked against
        /// each other here.
        /// </summary>
        public virtual void LayerPutDescr(int hLayer, string str, int len)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("LayerPutDescr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.LayerPutDescr(hLayer, str, len);
        }

        /// <summary>
        /// Paper width is read on each call and not cached; PrintGetPaperH below works the same way
        /// for height.
        /// </summary>
        public virtual double PrintGetPaperW()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("PrintGetPaperW", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            double num = this.ocx.PrintGetPaperW();
            return num;
        }

        public virtual double PrintGetPaperH()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("PrintGetPaperH", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            double num = this.ocx.PrintGetPaperH();
            return num;
        }

        /// <summary>
        /// Returns the deleted flag for an entity handle as a raw sbyte. LayerGetDeleted below does
        /// the same for layer handles.
        /// </summary>
        public virtual sbyte EntityGetDeleted(int hEnt)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("EntityGetDeleted", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte num = this.ocx.EntityGetDeleted(hEnt);
            return num;
        }

        public virtual sbyte LayerGetDeleted(int hLayer)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("LayerGetDeleted", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte num = this.ocx.LayerGetDeleted(hLayer);
            return num;
        }

        /// <summary>
        /// scale is a double while xcen and ycen are ints, unlike SetViewCoefs, which takes three
        /// doubles.
        /// </summary>
        public virtual void ViewScale(double scale, int xcen, int ycen)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ViewScale", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ViewScale(scale, xcen, ycen);
        }

        public virtual void SetViewCoefs(double zoomVal, double panHor, double panVer)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetViewCoefs", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetViewCoefs(zoomVal, panHor, panVer);
        }

        /// <summary>
        /// Reads the three view coefficients back through ref doubles that the caller must
        /// initialise. Since the types match, values read here can be passed straight to
        /// SetViewCoefs.
        /// </summary>
        public virtual void GetViewCoefs(ref double pZoomVal, ref double pPanHor, ref double pPanVer)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetViewCoefs", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.GetViewCoefs(ref pZoomVal, ref pPanHor, ref pPanVer);
        }

        /// <summary>
        /// Input and output paths are forwarded unchanged, and the sbyte result is the only status
        /// this wrapper exposes.
        /// </summary>
        public virtual sbyte ConvertAcadFile(string szInFile, string szOutFile)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ConvertAcadFile", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte num = this.ocx.ConvertAcadFile(szInFile, szOutFile);
            return num;
        }

        /// <summary>
        /// index chooses which dimension point is set. The wrapper keeps no points, so any link
        /// between AddDimPoint calls and a later AddDim exists only in the control.
        /// </summary>
        public virtual sbyte AddDimPoint(int index, double x, double y, double z)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AddDimPoint", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            sbyte num = this.ocx.AddDimPoint(index, x, y, z);
            return num;
        }

        /// <summary>
        /// Returns the new dimension's int handle unchanged; dimType is forwarded as a raw int.
        /// </summary>
        public virtual int AddDim(int dimType)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AddDim", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.AddDim(dimType);
            return num;
        }

        public virtual int DimGetType(int hDim)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("DimGetType", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.DimGetType(hDim);
            return num;
        }

        /// <summary>
        /// Get half of a style-id pair for a dimension handle.
        /// </summary>
        public virtual int DimGetStyleID(int hDim)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("DimGetStyleID", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int num = this.ocx.DimGetStyleID(hDim);
            return num;
        }

        public virtual void DimPutStyleID(int hDim, int idStyle)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("DimPutStyleID", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DimPutStyleID(hDim, idStyle);
        }

        /// <summary>
        /// The dimension text is read from the control on each call; DimPutText forwards a
        /// replacement string without a null check.
        /// </summary>
        public virtual string DimGetText(int hDim)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("DimGetText", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string str = this.ocx.DimGetText(hDim);
            return str;
        }

        public virtual void DimPutText(int hDim, string szText)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("DimPutText", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DimPutText(hDim, szText);
        }
    }
}
