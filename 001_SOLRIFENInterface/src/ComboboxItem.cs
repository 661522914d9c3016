namespace SOLRIFEN.Interface
{
    /// <summary>An item of a ComboBox: the text it shows and the value it stands for.</summary>
    public class ComboboxItem
    {
        public string Text { get; set; }
        public object Value { get; set; }

        public override string ToString() => Text;
    }
}
