using System;
using System.Collections.Generic;
using System.Linq;

namespace SydaRio.Remoting.Client.Cli
{
	/// <summary>
	/// Command-line parser over a tree of elements: positional arguments, options, and the values
	/// of an argument, each of which brings its own arguments and options.
	/// </summary>
	internal class OptionParser
	{
		private readonly string _programName;
		private readonly Element[] _elements;

		private OptionParser(string programName, Element[] elements)
		{
			_programName = programName;
			_elements = elements;
		}

		public static OptionParser Create(string programName, Element[] elements) => new OptionParser(programName, elements);

		/// <summary>
		/// Sets the arguments and options found in <paramref name="args"/>; throws
		/// <see cref="ArgumentException"/> for an unknown option, an option without its value, an
		/// argument too many or an argument missing.
		/// </summary>
		public void Parse(string[] args)
		{
			var scope = new List<Element>(_elements);
			for (var i = 0; i < args.Length; i++)
			{
				if (args[i].Length > 1 && args[i].StartsWith("-"))
				{
					var option = scope.OfType<Option>().FirstOrDefault(o => o.ShortName == args[i] || o.LongName == args[i]);
					if (option == null)
						throw new ArgumentException($"Unknown option '{args[i]}'.");
					if (option.ValueName != null && ++i == args.Length)
						throw new ArgumentException($"Option '{args[i - 1]}' needs a value ({option.ValueName}).");
					option.Set(option.ValueName != null ? args[i] : null);
				}
				else
				{
					var argument = scope.OfType<Argument>().FirstOrDefault(a => a.Value == null);
					if (argument == null)
						throw new ArgumentException($"Unexpected argument '{args[i]}'.");
					scope.AddRange(argument.Accept(args[i]));
				}
			}
			var missing = scope.OfType<Argument>().FirstOrDefault(a => a.Value == null);
			if (missing != null)
				throw new ArgumentException($"Missing argument <{missing.Name}>.");
		}

		public void PrintHelp()
		{
			Console.WriteLine("Usage: {0} {1}", _programName, string.Join(" ", _elements.Select(e => e.Usage)));
			Console.WriteLine();
			foreach (var element in _elements)
				element.PrintHelp("  ");
			Console.WriteLine();
		}
	}

	internal abstract class Element
	{
		protected Element(string name, string description)
		{
			Name = name;
			Description = description;
		}

		public string Name { get; }

		public string Description { get; }

		public abstract string Usage { get; }

		public virtual void PrintHelp(string indent)
		{
			Console.WriteLine(indent + Usage);
			Console.WriteLine(indent + "    " + Description);
		}
	}

	/// <summary>
	/// One of the values an argument can take, with the arguments and options that follow it.
	/// </summary>
	internal class Value : Element
	{
		public Value(string name, string description, params Element[] elements)
			: base(name, description)
		{
			Elements = elements;
		}

		public Element[] Elements { get; }

		public override string Usage => string.Join(" ", new[] { Name }.Concat(Elements.Select(e => e.Usage)));

		public override void PrintHelp(string indent)
		{
			base.PrintHelp(indent);
			foreach (var element in Elements)
				element.PrintHelp(indent + "  ");
		}
	}

	/// <summary>
	/// A positional argument; <see cref="Value"/> is null until it is given.
	/// </summary>
	internal class Argument : Element
	{
		public Argument(string name, string description)
			: base(name, description)
		{
		}

		public string Value { get; private set; }

		public override string Usage => $"<{Name}>";

		/// <summary>
		/// Takes the given text and returns the elements it brings into the command line.
		/// </summary>
		public virtual IEnumerable<Element> Accept(string value)
		{
			Value = value;
			return Enumerable.Empty<Element>();
		}
	}

	/// <summary>
	/// The argument that chooses the function; a text that names no value leaves
	/// <see cref="Function"/> at <see cref="Cli.Function.None"/>.
	/// </summary>
	internal class FunctionArgument : Argument
	{
		private readonly Value[] _values;
		private Value _chosen;

		public FunctionArgument(string name, string description, params Value[] values)
			: base(name, description)
		{
			_values = values;
		}

		public Function Function => _chosen != null && Enum.TryParse(_chosen.Name, true, out Function function) ? function : Function.None;

		public override IEnumerable<Element> Accept(string value)
		{
			base.Accept(value);
			_chosen = _values.FirstOrDefault(v => v.Name == value);
			return _chosen != null ? _chosen.Elements : Enumerable.Empty<Element>();
		}

		public override void PrintHelp(string indent)
		{
			base.PrintHelp(indent);
			foreach (var value in _values)
				value.PrintHelp(indent + "  ");
		}
	}

	/// <summary>
	/// An option given by its short or long name, followed by a value when it has a value name.
	/// </summary>
	internal class Option : Element
	{
		public Option(string shortName, string longName, string valueName, string description)
			: base(longName, description)
		{
			ShortName = shortName;
			LongName = longName;
			ValueName = valueName;
		}

		public string ShortName { get; }

		public string LongName { get; }

		public string ValueName { get; }

		public bool IsSet { get; private set; }

		public string Value { get; private set; }

		public override string Usage => ValueName != null ? $"[{ShortName} {ValueName}]" : $"[{ShortName}]";

		public override void PrintHelp(string indent)
		{
			Console.WriteLine("{0}{1}, {2}{3}", indent, ShortName, LongName, ValueName != null ? " " + ValueName : "");
			Console.WriteLine(indent + "    " + Description);
		}

		public void Set(string value)
		{
			IsSet = true;
			Value = value;
		}
	}
}
