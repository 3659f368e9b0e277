using System;
namespace App.Markers {public class MarkerAttribute : Attribute {public MarkerAttribute() {}
}
}
