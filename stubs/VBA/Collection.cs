// Stand-in for VBA.Collection, the Visual Basic for Applications collection that the
// component's GetSpeeds and GetCds signatures name. Nothing here calls its members, so it
// holds none.
namespace VBA
{
    public interface Collection
    {
    }
}
