// The coclass and event interfaces that the interop types in this library name but did not declare.
// The event interfaces carry no members: the program subscribes to none of their events.
namespace TKTINVUCLib {
    using System.Runtime.InteropServices;

    [ComImport, Guid("F35A2E0E-3F65-495B-BC95-71261D10D1CF"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DtktinvucEvents { }
    [ComVisible(false)] public interface _DtktinvucEvents_Event { }
    [ComImport, Guid("268FA136-AF10-42EB-AD44-BD0C54CE4E27"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _ItktinvucLinkEvents { }
    [ComVisible(false)] public interface _ItktinvucLinkEvents_Event { }
    [ComImport, Guid("70FB8FE1-4C6E-4A03-B546-09D725DF5EC3"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _ItkFeatureEvents { }
    [ComVisible(false)] public interface _ItkFeatureEvents_Event { }

    [ComImport, Guid("69020432-4CFA-4BC5-89E8-EC450BF35264"), CoClass(typeof(tkCoordinateMapperClass))]
    public interface tkCoordinateMapper : ItkCoordinateMapper { }
    [ComImport, Guid("5F327B1E-EC1D-4B11-8FCB-20793D77614E"), CoClass(typeof(tkFeatureClass))]
    public interface tkFeature : ItkFeature, _ItkFeatureEvents_Event { }
    [ComImport, Guid("C600E1E8-2528-429F-8D01-B4E0C47237C7"), CoClass(typeof(tktinvucClass))]
    public interface tktinvuc : _Dtktinvuc, _DtktinvucEvents_Event { }
    [ComImport, Guid("E8E29163-2CE6-43B2-B64C-802198D87AEC"), CoClass(typeof(tktinvucLinkClass))]
    public interface tktinvucLink : ItktinvucLink, _ItktinvucLinkEvents_Event { }
}
