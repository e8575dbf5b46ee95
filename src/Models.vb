Imports Newtonsoft.Json

' The REST API's models, read from its v2 JSON. Only the fields the pages read are kept.

Public Class Pokemon
    Inherits NamedApiResource
    ''' <summary>
    ''' Nullable, so a null or missing base_experience stays Nothing. The client's settings ignore
    ''' JSON nulls, which would leave a plain Integer at 0 and make it look like a real value.
    ''' </summary>
    Public Property BaseExperience As Integer?
    ''' <summary>In decimetres.</summary>
    Public Property Height As Integer
    ''' <summary>In hectograms.</summary>
    Public Property Weight As Integer
    ''' <summary>
    ''' None of the lists is created here, so each one stays Nothing when its key is absent from the
    ''' JSON or holds null.
    ''' </summary>
    Public Property Abilities As List(Of PokemonAbility)
    Public Property Moves As List(Of PokemonMove)
    ''' <summary>
    ''' A reference holds only the name and url. The full PokemonSpecies needs a further request,
    ''' such as PokeApiClient.GetResourceByUrlAsync(Of PokemonSpecies) with its Url.
    ''' </summary>
    Public Property Species As NamedApiResource(Of PokemonSpecies)
    Public Property Sprites As PokemonSprites
    Public Property Stats As List(Of PokemonStat)
    Public Property Types As List(Of PokemonType)

    Public ReadOnly Property HeightFormatted As String
        Get
            ' Height is in decimetres, and VB's / divides as Double. So 7 gives 0.7, and Format
            ' with "0.0" shows "0.7 m"; 17 gives "1.7 m". Format uses the current culture, so the
            ' decimal mark may be a comma.
            Return Format(Height / 10, "0.0") & " m"
        End Get
    End Property

    Public ReadOnly Property WeightFormatted As String
        Get
            ' The same scheme applies in hectograms: 69 gives "6.9 kg" and 1000 gives "100.0 kg".
            Return Format(Weight / 10, "0.0") & " kg"
        End Get
    End Property
End Class

Public Class PokemonAbility
    Public Property Ability As NamedApiResource(Of Ability)
End Class

Public Class PokemonMove
    Public Property Move As NamedApiResource(Of Move)
    Public Property VersionGroupDetails As List(Of PokemonMoveVersion)
End Class

Public Class PokemonMoveVersion
    Public Property MoveLearnMethod As NamedApiResource(Of MoveLearnMethod)
    Public Property LevelLearnedAt As Integer
End Class

Public Class PokemonStat
    Public Property Stat As NamedApiResource(Of Stat)
    Public Property BaseStat As Integer
End Class

Public Class PokemonType
    Public Property Slot As Integer
    ''' <summary>
    ''' Type here is this project's Type class, not System.Type.
    ''' </summary>
    Public Property Type As NamedApiResource(Of Type)
End Class

''' <summary>
''' Picture addresses of one Pokémon form; the API leaves the ones it lacks null.
''' </summary>
Public Class PokemonFormSprites
    ''' <summary>
    ''' Each address maps to its snake-case key through the client's SnakeCaseNamingStrategy, so
    ''' FrontShinyFemale reads front_shiny_female. A null address passed to
    ''' PokeApiClient.GetImageAsync gives Nothing without a request.
    ''' </summary>
    Public Property FrontDefault As String
    Public Property FrontShiny As String
    Public Property FrontFemale As String
    Public Property FrontShinyFemale As String
    Public Property BackDefault As String
    Public Property BackShiny As String
    Public Property BackFemale As String
    Public Property BackShinyFemale As String
End Class

''' <summary>
''' Adds the nested sets to the eight top-level addresses it inherits, so sprites.FrontDefault and
''' sprites.Other.Home.FrontDefault come from one object tree.
''' </summary>
Public Class PokemonSprites
    Inherits PokemonFormSprites
    Public Property Other As OtherSprites
    Public Property Versions As VersionsSprites
End Class

Public Class OtherSprites
    ''' <summary>
    ''' DreamWorld and Home need no attribute, because snake case turns them into dream_world and
    ''' home.
    ''' </summary>
    Public Property DreamWorld As PokemonFormSprites
    Public Property Home As PokemonFormSprites
    ''' <summary>
    ''' A hyphenated key cannot come out of the snake-case naming, so it is named here. Json.NET's
    ''' naming strategies leave names given by JsonProperty as they are unless told otherwise.
    ''' </summary>
    <JsonProperty("official-artwork")> Public Property OfficialArtwork As PokemonFormSprites
End Class

Public Class VersionsSprites
    ''' <summary>
    ''' Snake case would give generation_i, with an underscore, so each generation key is spelled
    ''' out. A generation absent from the JSON stays Nothing.
    ''' </summary>
    <JsonProperty("generation-i")> Public Property GenerationI As GameSprites
    <JsonProperty("generation-ii")> Public Property GenerationII As GameSprites
    <JsonProperty("generation-iii")> Public Property GenerationIII As GameSprites
    <JsonProperty("generation-iv")> Public Property GenerationIV As GameSprites
    <JsonProperty("generation-v")> Public Property GenerationV As GameSprites
    <JsonProperty("generation-vi")> Public Property GenerationVI As GameSprites
    <JsonProperty("generation-vii")> Public Property GenerationVII As GameSprites
    <JsonProperty("generation-viii")> Public Property GenerationVIII As GameSprites
End Class

''' <summary>
''' The games of one generation; each generation fills only its own games.
''' </summary>
Public Class GameSprites
    ''' <summary>
    ''' Keys with hyphens are named by attribute; one-word games such as Yellow, Platinum and Icons
    ''' map by lower case alone.
    ''' </summary>
    <JsonProperty("red-blue")> Public Property RedBlue As VersionSprites
    Public Property Yellow As VersionSprites
    Public Property Crystal As VersionSprites
    Public Property Gold As VersionSprites
    Public Property Silver As VersionSprites
    Public Property Emerald As VersionSprites
    <JsonProperty("firered-leafgreen")> Public Property FireredLeafgreen As VersionSprites
    <JsonProperty("ruby-sapphire")> Public Property RubySapphire As VersionSprites
    <JsonProperty("diamond-pearl")> Public Property DiamondPearl As VersionSprites
    <JsonProperty("heartgold-soulsilver")> Public Property HeartGoldSoulSilver As VersionSprites
    Public Property Platinum As VersionSprites
    <JsonProperty("black-white")> Public Property BlackWhite As VersionSprites
    <JsonProperty("omegaruby-alphasapphire")> Public Property OmegaRubyAlphaSapphire As VersionSprites
    <JsonProperty("x-y")> Public Property XY As VersionSprites
    Public Property Icons As VersionSprites
    <JsonProperty("ultra-sun-ultra-moon")> Public Property UltraSunUltraMoon As VersionSprites
End Class

''' <summary>
''' Takes the eight addresses of PokemonFormSprites and adds the gray and transparent ones. Animated
''' is a whole further set of the same shape, read from the key animated.
''' </summary>
Public Class VersionSprites
    Inherits PokemonFormSprites
    Public Property FrontGray As String
    Public Property BackGray As String
    Public Property FrontTransparent As String
    Public Property BackTransparent As String
    Public Property FrontShinyTransparent As String
    Public Property BackShinyTransparent As String
    Public Property Animated As PokemonFormSprites
End Class

Public Class PokemonForm
    Inherits NamedApiResource
    ''' <summary>
    ''' A form's sprites are the plain eight addresses, without the Other and Versions trees of
    ''' PokemonSprites.
    ''' </summary>
    Public Property Sprites As PokemonFormSprites
End Class

Public Class PokemonSpecies
    Inherits NamedApiResource
    Public Property BaseHappiness As Integer
    Public Property CaptureRate As Integer
    Public Property Color As NamedApiResource(Of PokemonColor)
    Public Property EggGroups As List(Of NamedApiResource(Of EggGroup))
    ''' <summary>
    ''' Chains have no name, so the reference is an ApiResource holding only Url.
    ''' GetResourceByUrlAsync(Of EvolutionChain) on that Url gives the chain.
    ''' </summary>
    Public Property EvolutionChain As ApiResource(Of EvolutionChain)
    ''' <summary>
    ''' Entries come in several languages; each carries its Language, so one language's entries can
    ''' be picked out by Language.Name.
    ''' </summary>
    Public Property FlavorTextEntries As List(Of FlavorTexts)
    Public Property Genera As List(Of Genuses)
    ''' <summary>The eighths that are female; -1 for a genderless species.</summary>
    Public Property GenderRate As Integer
    Public Property Generation As NamedApiResource(Of Generation)
    Public Property GrowthRate As NamedApiResource(Of GrowthRate)
    Public Property Habitat As NamedApiResource(Of PokemonHabitat)
    Public Property HatchCounter As Integer
    Public Property IsBaby As Boolean
    Public Property IsLegendary As Boolean
    Public Property IsMythical As Boolean
    Public Property PokedexNumbers As List(Of PokemonSpeciesDexEntry)
    ''' <summary>
    ''' Each variety is only a reference to a Pokemon resource; its details take their own request.
    ''' </summary>
    Public Property Varieties As List(Of PokemonSpeciesVariety)
End Class

Public Class FlavorTexts
    Public Property FlavorText As String
    Public Property Language As NamedApiResource(Of Language)

    ''' <summary>
    ''' The text with the line breaks and form feeds of the game's text boxes as spaces.
    ''' </summary>
    Public ReadOnly Property FlavorTextFormatted As String
        Get
            ' vbCrLf is replaced before vbLf, or a CR LF pair would keep its CR in front of the
            ' space. A form feed between two words leaves them one space apart. FlavorText must be
            ' set, or this throws.
            Return FlavorText.Replace(vbCrLf, " ").Replace(vbLf, " ").Replace(vbFormFeed, " ")
        End Get
    End Property
End Class

Public Class Genuses
    Public Property Genus As String
    Public Property Language As NamedApiResource(Of Language)
End Class

Public Class PokemonSpeciesDexEntry
    Public Property EntryNumber As Integer
    Public Property Pokedex As NamedApiResource(Of Pokedex)
End Class

Public Class PokemonSpeciesVariety
    Public Property Pokemon As NamedApiResource(Of Pokemon)
End Class

''' <summary>
''' Inherits ResourceBase rather than NamedApiResource, since it has an id but no name.
''' GetResourceAsync(Of EvolutionChain) accepts it, while the named-page methods, constrained to
''' NamedApiResource, do not. Its endpoint, from the class name, is evolution-chain.
''' </summary>
Public Class EvolutionChain
    Inherits ResourceBase
    Public Property Chain As ChainLink
End Class

''' <summary>
''' A tree node: a species with one EvolvesTo entry for each species it can become. A branching
''' chain has several children at one link, and the last stage has none.
''' </summary>
Public Class ChainLink
    Public Property Species As NamedApiResource(Of PokemonSpecies)
    ''' <summary>
    ''' How this link's species is reached from the stage above, with one entry per alternative way;
    ''' each entry is shown through EvolutionDetail.ToLabel.
    ''' </summary>
    Public Property EvolutionDetails As List(Of EvolutionDetail)
    Public Property EvolvesTo As List(Of ChainLink)
End Class

''' <summary>
''' One way a species evolves; the API leaves each condition that does not apply null.
''' </summary>
Public Class EvolutionDetail
    Public Property Trigger As NamedApiResource(Of EvolutionTrigger)
    ''' <summary>
    ''' The nullable conditions keep a JSON null as Nothing, so HasValue tells an unset condition
    ''' from a real 0.
    ''' </summary>
    Public Property MinLevel As Integer?
    Public Property Item As NamedApiResource(Of Item)
    Public Property HeldItem As NamedApiResource(Of Item)
    Public Property KnownMove As NamedApiResource(Of Move)
    Public Property MinHappiness As Integer?
    Public Property MinAffection As Integer?
    Public Property Location As NamedApiResource(Of Location)
    Public Property TimeOfDay As String

    ''' <summary>
    ''' A short text of what makes the stage evolve, such as "Lv. 16", "Thunder Stone" or
    ''' "Trade Hold Metal Coat"; a trigger without conditions gives its own name.
    ''' </summary>
    Public Function ToLabel(multiLine As Boolean) As String
        Dim parts As New List(Of String)
        ' level-up and use-item are left out because the level or item added after them already
        ' names the condition. Any other trigger, such as trade, leads the text.
        If Trigger IsNot Nothing AndAlso Trigger.Name <> "level-up" AndAlso Trigger.Name <> "use-item" Then parts.Add(Trigger.NameFormatted)
        If MinLevel.HasValue Then parts.Add("Lv. " & MinLevel.Value)
        If Item IsNot Nothing Then parts.Add(Item.NameFormatted)
        If HeldItem IsNot Nothing Then parts.Add("Hold " & HeldItem.NameFormatted)
        If KnownMove IsNot Nothing Then parts.Add("Knows " & KnownMove.NameFormatted)
        If MinHappiness.HasValue Then parts.Add("Happiness " & MinHappiness.Value)
        If MinAffection.HasValue Then parts.Add("Affection " & MinAffection.Value)
        If Location IsNot Nothing Then parts.Add("At " & Location.NameFormatted)
        ' StrConv capitalises the first letter, so "night" shows as "Night"; an empty or null
        ' value adds nothing. A level-up with MinHappiness 160 at night gives "Happiness 160
        ' Night", and two lines when multiLine is True.
        If Not String.IsNullOrEmpty(TimeOfDay) Then parts.Add(StrConv(TimeOfDay, VbStrConv.ProperCase))
        ' The trigger name comes back only when no condition was added. So a level-up whose only
        ' conditions are ones this class does not read still shows "Level Up".
        If parts.Count = 0 AndAlso Trigger IsNot Nothing Then parts.Add(Trigger.NameFormatted)
        Return Join(parts.ToArray, If(multiLine, vbCrLf, " "))
    End Function
End Class

''' <summary>
''' Within this project an unqualified Type names this class before System.Type, which is why
''' ResourceBase.Endpoint writes System.Type. This class's endpoint is type.
''' </summary>
Public Class Type
    Inherits NamedApiResource
    Public Property DamageRelations As TypeRelations
    Public Property MoveDamageClass As NamedApiResource(Of MoveDamageClass)
End Class

Public Class TypeRelations
    ''' <summary>
    ''' The To lists hold the types that this type's attacks hit for no, half or double damage. The
    ''' From lists hold the types whose attacks hit this type that way.
    ''' </summary>
    Public Property NoDamageTo As List(Of NamedApiResource(Of Type))
    Public Property HalfDamageTo As List(Of NamedApiResource(Of Type))
    Public Property DoubleDamageTo As List(Of NamedApiResource(Of Type))
    Public Property NoDamageFrom As List(Of NamedApiResource(Of Type))
    Public Property HalfDamageFrom As List(Of NamedApiResource(Of Type))
    Public Property DoubleDamageFrom As List(Of NamedApiResource(Of Type))
End Class

Public Class Ability
    Inherits NamedApiResource
    ''' <summary>
    ''' Effect texts come in several languages, each tagged by its Language.
    ''' </summary>
    Public Property EffectEntries As List(Of VerboseEffect)
End Class

Public Class VerboseEffect
    Public Property Effect As String
    Public Property ShortEffect As String
    Public Property Language As NamedApiResource(Of Language)
End Class

Public Class Description
    Public Property Description As String
    Public Property Language As NamedApiResource(Of Language)
End Class

Public Class Move
    Inherits NamedApiResource
    ''' <summary>
    ''' These are nullable so that a null from the API stays Nothing and is not read as 0. Priority,
    ''' being a plain Integer, reads 0 when null.
    ''' </summary>
    Public Property Accuracy As Integer?
    Public Property EffectChance As Integer?
    Public Property Pp As Integer?
    Public Property Priority As Integer
    Public Property Power As Integer?
    Public Property DamageClass As NamedApiResource(Of MoveDamageClass)
    Public Property EffectEntries As List(Of VerboseEffect)
    Public Property Meta As MoveMetaData
    Public Property StatChanges As List(Of MoveStatChange)
    Public Property Type As NamedApiResource(Of Type)
End Class

Public Class MoveMetaData
    Public Property Ailment As NamedApiResource(Of MoveAilment)
    Public Property Category As NamedApiResource(Of MoveCategory)
    ''' <summary>
    ''' Hit and turn counts keep null as Nothing. The plain Integers below read 0 when the JSON
    ''' holds null, because the client ignores nulls.
    ''' </summary>
    Public Property MinHits As Integer?
    Public Property MaxHits As Integer?
    Public Property MinTurns As Integer?
    Public Property MaxTurns As Integer?
    Public Property Drain As Integer
    Public Property Healing As Integer
    Public Property CritRate As Integer
    Public Property AilmentChance As Integer
    Public Property FlinchChance As Integer
    Public Property StatChance As Integer
End Class

Public Class MoveStatChange
    Public Property Change As Integer
    Public Property Stat As NamedApiResource(Of Stat)
End Class

Public Class MoveDamageClass
    Inherits NamedApiResource
    Public Property Descriptions As List(Of Description)
End Class

Public Class Item
    Inherits NamedApiResource
    Public Property Cost As Integer
    Public Property FlingPower As Integer?
    Public Property FlingEffect As NamedApiResource(Of ItemFlingEffect)
    Public Property Attributes As List(Of NamedApiResource(Of ItemAttribute))
    Public Property Category As NamedApiResource(Of ItemCategory)
    Public Property EffectEntries As List(Of VerboseEffect)
    Public Property GameIndices As List(Of GenerationGameIndex)
    Public Property Sprites As ItemSprites
End Class

Public Class ItemSprites
    ''' <summary>
    ''' Default is a VB keyword, so it is bracketed; the snake-case naming still maps it to the key
    ''' default.
    ''' </summary>
    Public Property [Default] As String
End Class

Public Class GenerationGameIndex
    Public Property GameIndex As Integer
    Public Property Generation As NamedApiResource(Of Generation)
End Class

Public Class Generation
    Inherits NamedApiResource
    ''' <summary>
    ''' These are references only; each species needs its own request.
    ''' </summary>
    Public Property PokemonSpecies As List(Of NamedApiResource(Of PokemonSpecies))
End Class

Public Class Pokedex
    Inherits NamedApiResource
    Public Property IsMainSeries As Boolean
    Public Property Region As NamedApiResource(Of Region)
    ''' <summary>
    ''' EntryNumber is the species' number in this dex, which can differ from its number in another
    ''' dex.
    ''' </summary>
    Public Property PokemonEntries As List(Of PokemonEntry)
    Public Property VersionGroups As List(Of NamedApiResource(Of VersionGroup))
End Class

Public Class PokemonEntry
    Public Property EntryNumber As Integer
    Public Property PokemonSpecies As NamedApiResource(Of PokemonSpecies)
End Class

Public Class Region
    Inherits NamedApiResource
    Public Property Locations As List(Of NamedApiResource(Of Location))
End Class

Public Class Location
    Inherits NamedApiResource
    Public Property Region As NamedApiResource(Of Region)
    Public Property Areas As List(Of NamedApiResource(Of LocationArea))
End Class

Public Class LocationArea
    Inherits NamedApiResource
    Public Property PokemonEncounters As List(Of PokemonEncounter)

    ''' <summary>
    ''' The encounters with one entry per Pokémon, the first where one is listed twice.
    ''' </summary>
    Public Function UniqueEncounters() As List(Of PokemonEncounter)
        ' GroupBy keeps groups in order of first appearance and each group's items in input order,
        ' so g.First is the earliest entry. For example, pidgey, rattata, pidgey gives the first
        ' pidgey entry, then rattata. PokemonEncounters must be set, or this throws.
        Return PokemonEncounters.GroupBy(Function(e) e.Pokemon.Name).Select(Function(g) g.First).ToList
    End Function
End Class

Public Class PokemonEncounter
    Public Property Pokemon As NamedApiResource(Of Pokemon)
    Public Property VersionDetails As List(Of VersionEncounterDetail)

    ''' <summary>
    ''' The version details less those whose encounter details are the same as an earlier
    ''' version's, so games that share their encounters are listed once.
    ''' </summary>
    Public Function UniqueVersionDetails() As List(Of VersionEncounterDetail)
        ' seen is filled while Where runs. ToList runs it once, in order, and HashSet.Add returns
        ' False for a key already held, so only the first version with a given key is kept.
        Dim seen As New HashSet(Of String)
        ' The key joins method, levels, chance and condition names with |, conditions with commas
        ' and encounters with ;. Two versions that both read walk|2|4|30|time-day give one key, so
        ' the second is dropped. The same encounters in another order give another key, and both
        ' versions stay. Every encounter needs Method and ConditionValues set.
        Return VersionDetails.Where(Function(v) seen.Add(Join(v.EncounterDetails.Select(
            Function(d) d.Method.Name & "|" & d.MinLevel & "|" & d.MaxLevel & "|" & d.Chance & "|" &
                        Join(d.ConditionValues.Select(Function(c) c.Name).ToArray, ",")).ToArray, ";"))).ToList
    End Function
End Class

Public Class VersionEncounterDetail
    Public Property Version As NamedApiResource(Of Version)
    Public Property EncounterDetails As List(Of Encounter)
End Class

Public Class Encounter
    Public Property MinLevel As Integer
    Public Property MaxLevel As Integer
    Public Property Chance As Integer
    Public Property ConditionValues As List(Of NamedApiResource(Of EncounterConditionValue))
    Public Property Method As NamedApiResource(Of EncounterMethod)
End Class

''' <summary>
''' The resolver is nested here and reached as PokemonColor.ColorTypeResolver.ResolveColor; it reads
''' nothing from a PokemonColor.
''' </summary>
Public Class PokemonColor
    Inherits NamedApiResource

    ''' <summary>
    ''' The colour of each type and of each damage class, looked up by name in any case.
    ''' </summary>
    Public NotInheritable Class ColorTypeResolver
        ''' <summary>
        ''' OrdinalIgnoreCase lets "Fire" and "fire" find the same entry. Type names and damage
        ''' class names share the one table, so a caller need not say which kind it passes. The
        ''' values are bare RGB with a zero top byte.
        ''' </summary>
        Private Shared ReadOnly Colors As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase) From {
            {"normal", &HA8A878}, {"fire", &HF08030}, {"water", &H6890F0}, {"grass", &H78C850},
            {"electric", &HF8D030}, {"ice", &H98D8D8}, {"fighting", &HC03028}, {"poison", &HA040A0},
            {"ground", &HE0C068}, {"flying", &HA890F0}, {"psychic", &HF85888}, {"bug", &HA8B820},
            {"rock", &HB8A038}, {"ghost", &H705898}, {"dragon", &H7038F8}, {"dark", &H705848},
            {"steel", &HB8B8D0}, {"fairy", &HEE99AC},
            {"physical", &HC92112}, {"special", &H4F5870}, {"status", &H8C888C}}

        ''' <summary>
        ''' An unknown name gives grey.
        ''' </summary>
        Public Shared Function ResolveColor(name As String, Optional alpha As Integer = 255) As Color
            Dim rgb As Integer = &H808080
            ' Dictionary lookups throw on a null key, so Nothing skips the lookup and keeps the
            ' grey set above.
            If name IsNot Nothing Then Colors.TryGetValue(name, rgb)
            ' Color.FromArgb(Integer) reads the top byte as alpha, which is 0 in these values, so
            ' the outer call replaces it. ResolveColor("fire", 128) gives the fire colour about
            ' half transparent, and the default 255 gives it opaque.
            Return Color.FromArgb(alpha, Color.FromArgb(rgb))
        End Function
    End Class
End Class

' Resources that the pages only name through their references.
Public Class EggGroup : Inherits NamedApiResource : End Class
''' <summary>
''' Each class name still fixes an endpoint through ResourceBase.Endpoint; EncounterConditionValue,
''' for example, is fetched from encounter-condition-value, so a rename changes the address.
''' </summary>
Public Class EncounterConditionValue : Inherits NamedApiResource : End Class
Public Class EncounterMethod : Inherits NamedApiResource : End Class
Public Class EvolutionTrigger : Inherits NamedApiResource : End Class
Public Class GrowthRate : Inherits NamedApiResource : End Class
Public Class ItemAttribute : Inherits NamedApiResource : End Class
Public Class ItemCategory : Inherits NamedApiResource : End Class
Public Class ItemFlingEffect : Inherits NamedApiResource : End Class
Public Class Language : Inherits NamedApiResource : End Class
Public Class MoveAilment : Inherits NamedApiResource : End Class
Public Class MoveCategory : Inherits NamedApiResource : End Class
Public Class MoveLearnMethod : Inherits NamedApiResource : End Class
Public Class PokemonHabitat : Inherits NamedApiResource : End Class
Public Class Stat : Inherits NamedApiResource : End Class
Public Class Version : Inherits NamedApiResource : End Class
Public Class VersionGroup : Inherits NamedApiResource : End Class
