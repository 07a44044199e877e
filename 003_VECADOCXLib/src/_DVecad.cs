// Completes the control's type library on the managed side: the dispatch interface _DVecad that the
// AxVecad wrapper (002) calls through its ocx field, the event interface _DVecadEvents that the control
// raises its events on, and the text alignment enum CADTEXTALIGN the program names. The control behind
// these interfaces is the stand-in in stubs/VeCAD.
namespace VECAD_OCXLib
{
    /// <summary>
    /// The control's dispatch interface. Handles (entities, layers, blocks, linetypes) are ints; flags
    /// are ints with 0 for false; sbyte results are 0 for failure and nonzero for success.
    /// </summary>
    public interface _DVecad
    {
        /// <summary>
        /// The end point comes with its own z, next to the existing handle hEnt; AddArcCSE and
        /// AddArcSED below also take one z for all the points they are given.
        /// </summary>
        int AddArcContinue(int hEnt, double xe, double ye, double z);
        /// <summary>
        /// bCCW is an int, not a bool, so passing true will not compile; give 1 or 0.
        /// </summary>
        int AddArcCSE(double xc, double yc, double z, double xs, double ys, double xe, double ye, int bCCW);
        int AddArcSED(double xs, double ys, double z, double xe, double ye, double dirAngle);
        /// <summary>
        /// All seven results come back through refs, so the caller supplies seven assignable double
        /// variables. The three x, y pairs (s, m, e) share the single pZ. ArcPut3Pt below takes the
        /// same seven values in the same order by value, so values read here can be edited and
        /// passed straight back.
        /// </summary>
        void ArcGet3Pt(int hEnt, ref double pXs, ref double pYs, ref double pZ, ref double pXm, ref double pYm, ref double pXe, ref double pYe);
        sbyte ArcPut3Pt(int hEnt, double xs, double ys, double z, double xm, double ym, double xe, double ye);
        /// <summary>
        /// GetReturnX, GetReturnY and GetReturnZ take no arguments, so what they give depends
        /// wholly on state the control holds from earlier calls. Nothing in the signatures ties
        /// them to a particular call, so the order of calls around them decides the values read.
        /// </summary>
        double GetReturnX();
        double GetReturnY();
        double GetReturnZ();
        int AddBlockFromFile(string szFileName, string szBlockName);
        int AddBlockFromDrw(int hFromDwg, string szBlockName);
        int AddBlockFile(string szFileName);
        int AddBlockXref(string szFileName);
        sbyte BlockIsXref(int hBlock);
        string XrefGetPath(int hBlock);
        sbyte XrefPutPath(int hBlock, string szPathName);
        sbyte XrefReload(int hBlock);
        int XrefGetStatus(int hBlock);
        int CmdUserSelect();
        void CmdPrompt(string szText, string szDefaultValue);
        int CmdUserGetEntity();
        int CmdUserInput();
        /// <summary>
        /// The three coordinates come back only through the refs, and the method returns nothing,
        /// so the call gives no result of its own to check.
        /// </summary>
        void CmdGetInputPoint(ref double pX, ref double pY, ref double pZ);
        string CmdGetInputStr();
        /// <summary>
        /// The point comes back through the refs next to an sbyte result. Check that result before
        /// using pX, pY and pZ, since on failure nothing in the signature says what they hold.
        /// </summary>
        sbyte CmdStrToPoint(string szValue, ref double pX, ref double pY, ref double pZ);
        void CmdSetBasePoint(double x, double y, double z);
        sbyte CmdAddPoint(double x, double y, double z);
        sbyte CmdGetPoint(int iPoint, ref double pX, ref double pY, ref double pZ);
        int CmdCountPoints();
        sbyte AddCommand(int iD, string szCmdName, string szCmdAlias, int hCursor, int pFunc1, int pFunc2);
        int GetCurBlock();
        int SetCurBlock(int hBlock);
        string LinetypeGetData(int hLtype);
        /// <summary>
        /// LinetypePutData returns nothing, while LinetypePutDataF returns an sbyte, so only the
        /// file form gives the caller a result to check.
        /// </summary>
        void LinetypePutData(int hLtype, string szData);
        sbyte LinetypePutDataF(int hLtype, string szFileName);
        string LinetypeGetDescr(int hLtype);
        void LinetypePutDescr(int hLtype, string szDescr);
        double LinetypeGetScale(int hLtype);
        void LinetypePutScale(int hLtype, double scale);
        void SetSystemCursor(int hCursor);
        /// <summary>
        /// Like GetReturnX/Y/Z, it takes no arguments, so the value is whatever the control holds
        /// at the time of the call.
        /// </summary>
        double GetReturnVar();
        void CWPutText(string szText);
        /// <summary>
        /// AddXLine and AddRay have identical parameter lists, so calling the wrong one compiles
        /// without complaint.
        /// </summary>
        int AddXLine(double x, double y, double z, double dX, double dY, double dZ);
        int AddRay(double x, double y, double z, double dX, double dY, double dZ);
        sbyte LineIsRay(int hEnt);
        sbyte LineIsX(int hEnt);
        void EntityToTop(int hEnt);
        void EntityToBottom(int hEnt);
        void EntitySwap(int hEnt1, int hEnt2);
        void ImagePutTransparent(int hEnt, int bTransp);
        sbyte ImageGetTransparent(int hEnt);
        void ImagePutTColor(int hEnt, int colorRGB);
        int ImageGetTColor(int hEnt);
        void EntityPutParkData(int hEnt, string szPark, string szWay);
        string EntityGetParkName(int hEnt);
        string EntityGetWayName(int hEnt);
        /// <summary>
        /// pbShowOnStartup and pTipIndex are ref, so C# requires them to be assigned before the
        /// call, and the control may write new values back into them.
        /// </summary>
        void TipOfTheDay(int hWnd, string szFileName, ref int pbShowOnStartup, ref int pTipIndex);
        int AddLinetypeF(string szName, string szFileName);
        /// <summary>
        /// SetCmdParam and GetCmdParam both pass data by ref, so even setting a value needs a
        /// variable rather than a literal, e.g. int v = 1; SetCmdParam(cmd, ref v).
        /// </summary>
        void SetCmdParam(int command, ref int data);
        void GetCmdParam(int command, ref int data);
        sbyte PageCopy(int hPage, int hDestDwg, int hDestPage);
        sbyte PageSave(int hPage, string szFileName);
        int AddWText(string szText, double x, double y, double z);
        double LeaderGetTextH(int hEnt);
        void LeaderPutTextH(int hEnt, double height);
        double LeaderGetArrSize(int hEnt);
        void LeaderPutArrSize(int hEnt, double size);
        int PlineGetDistPoint(int hEnt, double dist);
        double PlineGetNearPoint(int hEnt, double x, double y);
        void SetCmdPoint(double x, double y, double z);
        void AboutBox();
        void AttPutHeight(int hEnt, double height);
        double AttGetWidth(int hEnt);
        void AttPutWidth(int hEnt, double width);
        double AttGetOblique(int hEnt);
        void AttPutOblique(int hEnt, double angle);
        int AttGetAlign(int hEnt);
        void AttPutAlign(int hEnt, int align);
        sbyte AttGetBackward(int hEnt);
        void AttPutBackward(int hEnt, int bBackward);
        sbyte AttGetUpsideDown(int hEnt);
        void AttPutUpsideDown(int hEnt, int bUpsideDown);
        int AttGetMode(int hEnt);
        void AttPutMode(int hEnt, int mode);
        void GetEntitiesByPoint(int xwin, int ywin, ref int phEnt, ref int pnEnts, int nMax);
        double TextGetBoxWidth(int hEnt);
        void EntityPutLocked(int hEnt, int bLock);
        sbyte AddEdge(int hEnt);
        sbyte EntityTrim(int hEnt, double x, double y);
        sbyte EntityExtend(int hEnt, double x, double y);
        void SelColor(int color);
        int GridGetLevel();
        void SetCurColor(int color);
        int GetCurColor();
        void SetCurLweight(int lweight);
        int GetCurLweight();
        int SetColor(int iColor, int colorRGB);
        int GetColor(int iColor);
        int SeekColor(int colorRGB);
        sbyte LoadColors(string szFileName);
        sbyte SaveColors(string szFileName);
        /// <summary>
        /// Walks go first, then next: GetNextEntity takes the handle the previous call returned.
        /// GetFirstLayer/GetNextLayer, LayerGetFirstEntity/LayerGetNextEntity,
        /// InsBlockGetFirstAtt/InsBlockGetNextAtt and SelGetFirstPtr/SelGetNextPtr have the same
        /// shape, with the last value passed back in.
        /// </summary>
        int GetFirstEntity();
        int GetNextEntity(int hEnt);
        /// <summary>
        /// pnOutEnts and pFirstID are single ints passed by ref, not arrays; they come back next to
        /// the sbyte result, which should be checked before using them.
        /// </summary>
        sbyte EntityExplode(int hEnt, ref int pnOutEnts, ref int pFirstID);
        void EntityMoveGrip(int hEnt, int iGrip, double dX, double dY, double dZ);
        sbyte EntityGetGrip(int hEnt, int iGrip, ref double pDX, ref double pDY, ref double pDZ);
        int NavCreate(int hwParent, int left, int top, int width, int height, int flags);
        void NavResize(int left, int top, int width, int height);
        int NavGetParam(int iParam);
        int SetParam(int param, int value);
        int GetParam(int param);
        int Engrave(int bSelected, string szBlockName, double step, double angle);
        sbyte EntityGetSelected(int hEnt);
        int EntityGetBordColor(int hEnt);
        void EntityPutBordColor(int hEnt, int color);
        int Execute2(int command);
        int GetEntityByPointIn(double xdisp, double ydisp);
        sbyte SetPlineMark(int iD, int hEnt, double start, double len, int color, int width, int bBlink);
        int AddCustom(int custType, ref int pData, int nBytes);
        int CustomGetType(int hEnt);
        void CustomPutData(int hEnt, ref int pData, int nBytes);
        void CustomGetData(int hEnt, ref int pData);
        int CustomGetSize(int hEnt);
        sbyte AddCustProp(int idProp, string szName, string szValue, int valType);
        sbyte SetCustProp(int idProp, string szValue);
        sbyte SetCustPropMode(int idProp, int bReadOnly);
        void DrawSet(int param, int value);
        /// <summary>
        /// DrawPolyline and DrawPolygon take no arguments, so what they draw comes from state the
        /// control keeps. DrawAddVertex is the call in this group that passes single points;
        /// DrawLine takes its two ends directly.
        /// </summary>
        void DrawAddVertex(double x, double y, double z);
        void DrawPolyline();
        void DrawPolygon();
        void DrawPolyPolygon(ref int pgonSize, int nPgons);
        void DrawLine(double x1, double y1, double z1, double x2, double y2, double z2);
        void CmdPromptAdd(string szValue);
        string GetVBString(int value);
        void SetDefaultDir(string szDir);
        string GetDefaultDir();
        void CboxSetActive(int cbType, int hwCbox);
        int AddAttrib(string szTag, string szDefValue, double x, double y, double z);
        sbyte BlockHasAttribs(int hBlock);
        int BlockGetAttrib(int hBlock, string szTag);
        sbyte InsBlockHasAttribs(int hEnt);
        int InsBlockGetFirstAtt(int hEnt);
        int InsBlockGetNextAtt(int hEnt, int hAtt);
        int AttGetStyleID(int hEnt);
        void AttPutStyleID(int hEnt, int iD);
        void AttGetPoint(int hEnt, ref double pX, ref double pY, ref double pZ);
        void AttPutPoint(int hEnt, double x, double y, double z);
        string AttGetTag(int hEnt);
        void AttPutTag(int hEnt, string szTag);
        string AttGetPrompt(int hEnt);
        void AttPutPrompt(int hEnt, string szPrompt);
        string AttGetDefValue(int hEnt);
        void AttPutDefValue(int hEnt, string szDefValue);
        string AttGetValue(int hEnt);
        void AttPutValue(int hEnt, string szValue);
        double AttGetAngle(int hEnt);
        void AttPutAngle(int hEnt, double angle);
        double AttGetHeight(int hEnt);
        string GetDescr();
        int GetDescrLen();
        /// <summary>
        /// The text goes in with a separate length, and GetDescr and GetDescrLen read the two back
        /// separately. LayerPutDescr, LayerGetDescr and LayerGetDescrLen pair the same way for one
        /// layer.
        /// </summary>
        void PutDescr(string str, int len);
        string LayerGetDescr(int hLayer);
        int LayerGetDescrLen(int hLayer);
        void LayerPutDescr(int hLayer, string str, int len);
        double PrintGetPaperW();
        double PrintGetPaperH();
        sbyte EntityGetDeleted(int hEnt);
        sbyte LayerGetDeleted(int hLayer);
        /// <summary>
        /// scale is a double, while the centre is given as two ints, unlike SetViewCoefs and
        /// ViewRect, which take doubles throughout.
        /// </summary>
        void ViewScale(double scale, int xcen, int ycen);
        /// <summary>
        /// SetViewCoefs and GetViewCoefs carry the same three values in the same order, the getter
        /// by ref, so values read can be kept and later passed back to the setter unchanged.
        /// </summary>
        void SetViewCoefs(double zoomVal, double panHor, double panVer);
        void GetViewCoefs(ref double pZoomVal, ref double pPanHor, ref double pPanVer);
        sbyte ConvertAcadFile(string szInFile, string szOutFile);
        /// <summary>
        /// AddDim takes only a type and no coordinates; AddDimPoint, with its int index, is the
        /// call here that passes points along with it.
        /// </summary>
        sbyte AddDimPoint(int index, double x, double y, double z);
        int AddDim(int dimType);
        int DimGetType(int hDim);
        int DimGetStyleID(int hDim);
        void DimPutStyleID(int hDim, int idStyle);
        string DimGetText(int hDim);
        void DimPutText(int hDim, string szText);
        int AddBlock(string szName, double x, double y, double z);
        int AddCircle(double x, double y, double z, double radius);
        int AddEllipse(double x, double y, double z, double radHor, double radVer, double angle);
        int AddHatch(string szFileName, string szPattern, double scale, double angle);
        /// <summary>
        /// Takes one scale, while InsBlockPutScaleX, InsBlockPutScaleY and InsBlockPutScaleZ below
        /// set each axis separately.
        /// </summary>
        int AddInsBlock(int hBlock, double x, double y, double z, double scale, double angle);
        /// <summary>
        /// hLinetype is a handle of the kind AddLinetype, AddLinetypeF and GetLinetypeByName
        /// return, all as int.
        /// </summary>
        int AddLayer(string szName, int color, int hLinetype, int lweight);
        int AddLine(double x1, double y1, double z1, double x2, double y2, double z2);
        int AddLinetype(string szName, string szDescr, string szData);
        /// <summary>
        /// align is an int, so a CADTEXTALIGN value needs a cast, e.g.
        /// (int)CADTEXTALIGN.CADTEXTALIGN_TOPLEFT is 6. AddText2, TextPutAlign, MTextPutAlign and
        /// AttPutAlign take int align the same way.
        /// </summary>
        int AddMText(string szText, double width, double x, double y, double z, int align, double angle);
        int AddPoint(double x, double y, double z);
        /// <summary>
        /// None of AddPolygon, AddPolyline or AddPolylineW takes coordinates. The interface's calls
        /// for single vertices are AddVertex and ClearVertices below.
        /// </summary>
        int AddPolygon(int flags, int bFilled);
        int AddPolyline(int type, int bClosed);
        int AddPolylineW(int type, int bClosed, double width);
        int AddText2(string szText, double x, double y, double z, int align, double height, double width, double angle, double oblique);
        void AddVertex(double x, double y, double z);
        double ArcGetCenterX(int hEnt);
        double ArcGetCenterY(int hEnt);
        void ArcGetEndPt(int hEnt, ref double pX, ref double pY, ref double pZ);
        void ArcGetMidPt(int hEnt, ref double pX, ref double pY, ref double pZ);
        void ArcGetStartPt(int hEnt, ref double pX, ref double pY, ref double pZ);
        int ArcGetType(int hEnt);
        void ArcPutRadius(int hEnt, double radius);
        sbyte BlockAddEntity(int hBlock, int hEnt);
        int BlockGetID(int hBlock);
        void ClearVertices();
        sbyte EntityErase(int hEnt, int bErase);
        int EntityGetColor(int hEnt);
        int EntityGetLayerID(int hEnt);
        int EntityGetNumPaths(int hEnt);
        int EntityGetPathSize(int hEnt, int iPath);
        int EntityGetType(int hEnt);
        /// <summary>
        /// Gives only x and y by ref, while PlineGetVer below also gives z. Check the sbyte result
        /// before using the refs.
        /// </summary>
        sbyte EntityGetVer(int hEnt, int iVer, ref double pX, ref double pY);
        sbyte EntityGetVisible(int hEnt);
        void EntityMove(int hEnt, double dX, double dY, double dZ);
        void EntityPutColor(int hEnt, int color);
        void EntityPutFilled(int hEnt, int bFilled);
        void EntityPutVisible(int hEnt, int bVisible);
        int Execute(int command);
        sbyte FileSaveAs(string szFileName);
        int GetBlockByName(string szName);
        double GetDistScale();
        int GetEntityByCursor();
        int GetEntityByPtr(int ptr);
        int GetFirstLayer();
        int GetLayerByID(int iD);
        int GetLayerByName(string szName);
        int GetLinetypeByName(string szName);
        int GetNextLayer(int hLayer);
        void InsBlockPutScaleX(int hEnt, double scale);
        void InsBlockPutScaleY(int hEnt, double scale);
        void InsBlockPutScaleZ(int hEnt, double scale);
        int LayerGetFirstEntity(int hLayer);
        string LayerGetName(int hLayer);
        int LayerGetNextEntity(int hLayer, int hEnt);
        void LayerPutColor(int hLayer, int color);
        void LineGetPoint1(int hEnt, ref double pX, ref double pY, ref double pZ);
        void LineGetPoint2(int hEnt, ref double pX, ref double pY, ref double pZ);
        void LinePutPoint1(int hEnt, double x, double y, double z);
        void LinePutPoint2(int hEnt, double x, double y, double z);
        int MTextGetAlign(int hEnt);
        double MTextGetAngle(int hEnt);
        void MTextGetPoint(int hEnt, ref double pX, ref double pY, ref double pZ);
        void MTextPutAlign(int hEnt, int align);
        void MTextPutAngle(int hEnt, double angle);
        void MTextPutPoint(int hEnt, double x, double y, double z);
        void MTextPutText(int hEnt, string szText);
        int PlineGetNumVers(int hEnt);
        /// <summary>
        /// PlineGetVer and PlinePutVer take iVer and x, y, z in the same order, so a vertex read
        /// can be edited and written back.
        /// </summary>
        sbyte PlineGetVer(int hEnt, int iVer, ref double pX, ref double pY, ref double pZ);
        sbyte PlinePutVer(int hEnt, int iVer, double x, double y, double z);
        void PlinePutWidth(int hEnt, double width);
        int Purge(int mode);
        void PutDistScale(double scale);
        void Regen();
        void Registration(int regCode);
        void SelClear();
        void SelCopy();
        void SelErase();
        int SelGetFirstPtr();
        int SelGetNextPtr(int ptr);
        void SelJoin(double delta);
        void SelMove(double dX, double dY, double dZ);
        void SelRotate(double x, double y, double z, double angle);
        int SelectByPage(int bSelect);
        /// <summary>
        /// bInside and bSelect are adjacent int flags, so swapping them compiles and silently
        /// changes the call.
        /// </summary>
        int SelectByPolygon(int hPolygon, int bInside, int bSelect);
        sbyte SelectEntity(int hEnt, int bSelect);
        sbyte SetCurLayerByID(int iD);
        sbyte SetCurLayerByName(string szName);
        sbyte SetCurLinetypeByName(string szName);
        /// <summary>
        /// Passes an int into the control and returns nothing. This interface has no GetReturnInt;
        /// its argument-free getters are the double GetReturnVar and GetReturnX/Y/Z.
        /// </summary>
        void SetReturnInt(int value);
        int TextGetAlign(int hEnt);
        double TextGetAngle(int hEnt);
        void TextPutAlign(int hEnt, int align);
        void TextPutAngle(int hEnt, double angle);
        /// <summary>
        /// The order is left, bottom, right, top, with bottom before right. The View event below
        /// reports dwgLeft, dwgBottom, dwgRight, dwgTop in the same order, so its last four values
        /// can be passed straight here.
        /// </summary>
        void ViewRect(double left, double bottom, double right, double top);
    }

    /// <summary>
    /// The events the control raises, one method each, called on every sink advised to it. Buttons are
    /// the CAD_LBUTTON/CAD_RBUTTON/CAD_MBUTTON values; x, y are window pixels and xdwg, ydwg drawing units.
    /// </summary>
    public interface _DVecadEvents
    {
        void View(double scale, double dwgLeft, double dwgBottom, double dwgRight, double dwgTop);
        /// <summary>
        /// MouseDown, MouseUp, MouseMove and MouseDblClk share one signature, so one handler body
        /// can serve all four; each carries both the window and the drawing position.
        /// </summary>
        void MouseDown(int button, int flags, int x, int y, double xdwg, double ydwg);
        void MouseUp(int button, int flags, int x, int y, double xdwg, double ydwg);
        void MouseMove(int button, int flags, int x, int y, double xdwg, double ydwg);
        void MouseDblClk(int button, int flags, int x, int y, double xdwg, double ydwg);
        /// <summary>
        /// Unlike the four above, it carries no button and no drawing coordinates, only window x
        /// and y, so a handler that needs drawing units has to get them another way.
        /// </summary>
        void MouseWheel(int flags, int delta, int x, int y);
        void EntSelect(int hEnt, int bSelect);
        void Distance(double x1, double y1, double x2, double y2, double dist);
    }

    /// <summary>
    /// Text alignment, same values as the CAD_TA_* members: 3 × row + column, bottom row first.
    /// </summary>
    public enum CADTEXTALIGN
    {
        /// <summary>
        /// Row is value / 3 and column is value % 3, in integer division. For example, 5 gives row
        /// 1, column 2, which is MIDDLERIGHT; 7 gives row 2, column 1, which is TOPCENTER.
        /// </summary>
        CADTEXTALIGN_BOTTOMLEFT = 0,
        CADTEXTALIGN_BOTTOMCENTER = 1,
        CADTEXTALIGN_BOTTOMRIGHT = 2,
        CADTEXTALIGN_MIDDLELEFT = 3,
        CADTEXTALIGN_MIDDLECENTER = 4,
        CADTEXTALIGN_MIDDLERIGHT = 5,
        CADTEXTALIGN_TOPLEFT = 6,
        CADTEXTALIGN_TOPCENTER = 7,
        CADTEXTALIGN_TOPRIGHT = 8,
    }
}
