namespace RALRIVEL.Patterns
{
    /// <summary>
    /// A message that a Subject sends to its observers; the concrete message types
    /// (e.g. ApplicationLoaderMessage) carry their own data.
    /// </summary>
    public interface IMessage
    {
    }
}
