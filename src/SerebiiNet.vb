''' <summary>
''' Builds an in-memory table of map image URLs keyed by generation, region and location, and fills
''' it once when PokeEarth's shared constructor runs on first use of PokeEarth.Images. Sprites holds
''' the table as three nested dictionaries. Its two Add overloads create missing levels on demand
''' and store either a named location's URL or, under the empty-string location key, a whole-region
''' map URL; a repeated key replaces the earlier URL. Callers read through two default properties.
''' The three-key form returns one URL and throws KeyNotFoundException when any level is absent. The
''' two-key form scans every generation and collects the matching URLs, returning an empty list
''' instead of throwing. Some entries store an empty string rather than a URL, so a lookup that
''' succeeds can still give no address.
''' </summary>
Public Class SerebiiNet
    ''' <summary>
    ''' Container for the one shared table. It declares no instance members, so all use goes through
    ''' PokeEarth.Images, and the first such use is what runs the shared constructor that fills the
    ''' table.
    ''' </summary>
    Public Class PokeEarth
        ''' <summary>
        ''' ReadOnly fixes only the reference: the dictionaries inside Sprites still grow or change
        ''' whenever Add runs. Shared field initializers run before the body of Shared Sub New, so
        ''' Images already holds an empty Sprites when the first Add below executes.
        ''' </summary>
        Public Shared ReadOnly Images As New Sprites

        ''' <summary>
        ''' This is the type initializer, which the runtime runs once before the first access to a
        ''' shared member of PokeEarth. If any Add in it threw, the runtime would wrap the error in
        ''' TypeInitializationException and PokeEarth would stay unusable afterwards, so every
        ''' argument here must be a non-Nothing string. The galar, hisui and paldea calls at the end
        ''' add only region maps and no location entries.
        ''' </summary>
        Shared Sub New()
            ' With binds each unqualified .Add to Images, so every call below goes to Sprites.Add.
            ' The argument count picks the overload: three strings store a region map under the
            ' location key "", and four strings store a named location.
            With Images
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                '                             KANTO - RBY                         -
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .Add("generation-i", "kanto", "https://archives.bulbagarden.net/media/upload/8/86/Kanto_Town_Map_RBY.png")
                ' Route keys carry the region name as a prefix, so kanto-route-1 and unova-route-1
                ' are different strings even though both indexers compare whole keys only. For
                ' these 25 routes the file number in the URL equals the route number.
                .Add("generation-i", "kanto", "kanto-route-1", "https://www.serebii.net/pokearth/maps/kanto-rby/1.png")
                .Add("generation-i", "kanto", "kanto-route-2", "https://www.serebii.net/pokearth/maps/kanto-rby/2.png")
                .Add("generation-i", "kanto", "kanto-route-3", "https://www.serebii.net/pokearth/maps/kanto-rby/3.png")
                .Add("generation-i", "kanto", "kanto-route-4", "https://www.serebii.net/pokearth/maps/kanto-rby/4.png")
                .Add("generation-i", "kanto", "kanto-route-5", "https://www.serebii.net/pokearth/maps/kanto-rby/5.png")
                .Add("generation-i", "kanto", "kanto-route-6", "https://www.serebii.net/pokearth/maps/kanto-rby/6.png")
                .Add("generation-i", "kanto", "kanto-route-7", "https://www.serebii.net/pokearth/maps/kanto-rby/7.png")
                .Add("generation-i", "kanto", "kanto-route-8", "https://www.serebii.net/pokearth/maps/kanto-rby/8.png")
                .Add("generation-i", "kanto", "kanto-route-9", "https://www.serebii.net/pokearth/maps/kanto-rby/9.png")
                .Add("generation-i", "kanto", "kanto-route-10", "https://www.serebii.net/pokearth/maps/kanto-rby/10.png")
                .Add("generation-i", "kanto", "kanto-route-11", "https://www.serebii.net/pokearth/maps/kanto-rby/11.png")
                .Add("generation-i", "kanto", "kanto-route-12", "https://www.serebii.net/pokearth/maps/kanto-rby/12.png")
                .Add("generation-i", "kanto", "kanto-route-13", "https://www.serebii.net/pokearth/maps/kanto-rby/13.png")
                .Add("generation-i", "kanto", "kanto-route-14", "https://www.serebii.net/pokearth/maps/kanto-rby/14.png")
                .Add("generation-i", "kanto", "kanto-route-15", "https://www.serebii.net/pokearth/maps/kanto-rby/15.png")
                .Add("generation-i", "kanto", "kanto-route-16", "https://www.serebii.net/pokearth/maps/kanto-rby/16.png")
                .Add("generation-i", "kanto", "kanto-route-17", "https://www.serebii.net/pokearth/maps/kanto-rby/17.png")
                .Add("generation-i", "kanto", "kanto-route-18", "https://www.serebii.net/pokearth/maps/kanto-rby/18.png")
                .Add("generation-i", "kanto", "kanto-route-19", "https://www.serebii.net/pokearth/maps/kanto-rby/19.png")
                .Add("generation-i", "kanto", "kanto-route-20", "https://www.serebii.net/pokearth/maps/kanto-rby/20.png")
                .Add("generation-i", "kanto", "kanto-route-21", "https://www.serebii.net/pokearth/maps/kanto-rby/21.png")
                .Add("generation-i", "kanto", "kanto-route-22", "https://www.serebii.net/pokearth/maps/kanto-rby/22.png")
                .Add("generation-i", "kanto", "kanto-route-23", "https://www.serebii.net/pokearth/maps/kanto-rby/23.png")
                .Add("generation-i", "kanto", "kanto-route-24", "https://www.serebii.net/pokearth/maps/kanto-rby/24.png")
                ' This is the last route stored under generation-i. Routes 26 to 28 follow under
                ' generation-ii, so Images("generation-i","kanto","kanto-route-26") throws
                ' KeyNotFoundException, while the two-key Images("kanto","kanto-route-26") still
                ' finds the generation-ii entry.
                .Add("generation-i", "kanto", "kanto-route-25", "https://www.serebii.net/pokearth/maps/kanto-rby/25.png")
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                '                             KANTO - GSC                         -
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .Add("generation-ii", "kanto", "kanto-route-26", "https://www.serebii.net/pokearth/maps/kanto2nd/26.png")
                .Add("generation-ii", "kanto", "kanto-route-27", "https://www.serebii.net/pokearth/maps/kanto2nd/27.png")
                .Add("generation-ii", "kanto", "kanto-route-28", "https://www.serebii.net/pokearth/maps/kanto2nd/28.png")
                ' These entries return to generation-i. Towns and dungeons continue the file
                ' numbering after the routes, starting at 29 for pallet-town. The number cannot be
                ' derived from the key, so each URL is written out in full.
                .Add("generation-i", "kanto", "pallet-town", "https://www.serebii.net/pokearth/maps/kanto-rby/29.png")
                .Add("generation-i", "kanto", "viridian-city", "https://www.serebii.net/pokearth/maps/kanto-rby/30.png")
                .Add("generation-i", "kanto", "pewter-city", "https://www.serebii.net/pokearth/maps/kanto-rby/31.png")
                .Add("generation-i", "kanto", "cerulean-city", "https://www.serebii.net/pokearth/maps/kanto-rby/32.png")
                .Add("generation-i", "kanto", "vermilion-city", "https://www.serebii.net/pokearth/maps/kanto-rby/33.png")
                ' A sub-location is just a longer key string. Nothing links
                ' vermilion-city-ss-anne-dock to vermilion-city, so a lookup of the parent key
                ' never returns this image, and Sprites offers no prefix search.
                .Add("generation-i", "kanto", "vermilion-city-ss-anne-dock", "https://www.serebii.net/pokearth/maps/kanto-rby/33-harbor.png") '',isn't canon but does exist
                .Add("generation-i", "kanto", "lavender-town", "https://www.serebii.net/pokearth/maps/kanto-rby/34.png")
                .Add("generation-i", "kanto", "celadon-city", "https://www.serebii.net/pokearth/maps/kanto-rby/35.png")
                .Add("generation-i", "kanto", "saffron-city", "https://www.serebii.net/pokearth/maps/kanto-rby/36.png")
                ' Sub-areas here reuse the parent's file number with a suffix: 36 for saffron-city
                ' and 36-fightingdojo for this key. The silph-co keys on the next lines use file
                ' 50 instead.
                .Add("generation-i", "kanto", "saffron-city-fighting-dojo", "https://www.serebii.net/pokearth/maps/kanto-rby/36-fightingdojo.png")       '',isn't canon but does exist
                ' This has the same URL as the plain silph-co key further down: two keys, one
                ' image. The two entries are stored independently, so editing one URL leaves the
                ' other unchanged.
                .Add("generation-i", "kanto", "saffron-city-silph-co", "https://www.serebii.net/pokearth/maps/kanto-rby/50.png") '',isn't canon but does exist
                .Add("generation-i", "kanto", "saffron-city-silph-co-7f", "https://www.serebii.net/pokearth/maps/kanto-rby/50-7f.png") '',isn't canon but does exist
                .Add("generation-i", "kanto", "fuchsia-city", "https://www.serebii.net/pokearth/maps/kanto-rby/37.png")
                .Add("generation-i", "kanto", "cinnabar-island", "https://www.serebii.net/pokearth/maps/kanto-rby/38.png")
                .Add("generation-i", "kanto", "indigo-plateau", "https://www.serebii.net/pokearth/maps/kanto-rby/39.png")
                .Add("generation-i", "kanto", "viridian-forest", "https://www.serebii.net/pokearth/maps/kanto-rby/40.png")
                ' Keys contain no apostrophes or spaces, so this entry answers only to
                ' digletts-cave. The Alola block has a different key, digletts-tunnel, which never
                ' matches it.
                .Add("generation-i", "kanto", "digletts-cave", "https://www.serebii.net/pokearth/maps/kanto-rby/41.png")
                .Add("generation-i", "kanto", "mt-moon", "https://www.serebii.net/pokearth/maps/kanto-rby/42.png")
                ' Floor keys such as mt-moon-1f sit beside the plain mt-moon key as independent
                ' entries. A caller that wants every floor must ask for each key, because neither
                ' indexer matches by prefix.
                .Add("generation-i", "kanto", "mt-moon-1f", "https://www.serebii.net/pokearth/maps/kanto-rby/42-1f.png")
                .Add("generation-i", "kanto", "mt-moon-b1f", "https://www.serebii.net/pokearth/maps/kanto-rby/42-b1f.png")
                .Add("generation-i", "kanto", "mt-moon-b2f", "https://www.serebii.net/pokearth/maps/kanto-rby/42-b2f.png")
                ' cerulean-cave has the floor keys 1f, 2f and b1f only. Any other floor suffix
                ' misses: the three-key indexer throws and the two-key one gives an empty list.
                .Add("generation-i", "kanto", "cerulean-cave", "https://www.serebii.net/pokearth/maps/kanto-rby/43.png")
                .Add("generation-i", "kanto", "cerulean-cave-1f", "https://www.serebii.net/pokearth/maps/kanto-rby/43-1f.png")
                .Add("generation-i", "kanto", "cerulean-cave-2f", "https://www.serebii.net/pokearth/maps/kanto-rby/43-2f.png")
                .Add("generation-i", "kanto", "cerulean-cave-b1f", "https://www.serebii.net/pokearth/maps/kanto-rby/43-b1f.png")
                ' rock-tunnel uses the same layout: a bare key with the base file, and floor keys
                ' whose file names add the floor suffix to the same number.
                .Add("generation-i", "kanto", "rock-tunnel", "https://www.serebii.net/pokearth/maps/kanto-rby/44.png")
                .Add("generation-i", "kanto", "rock-tunnel-1f", "https://www.serebii.net/pokearth/maps/kanto-rby/44-1f.png")
                .Add("generation-i", "kanto", "rock-tunnel-b1f", "https://www.serebii.net/pokearth/maps/kanto-rby/44-b1f.png")
                ' The digits in underground-path-5-6 are part of the key text. Nothing in Sprites
                ' parses keys, so these digits carry no meaning to the code.
                .Add("generation-i", "kanto", "underground-path-5-6", "https://www.serebii.net/pokearth/maps/kanto-rby/45.png")
                .Add("generation-i", "kanto", "underground-path-7-8", "https://www.serebii.net/pokearth/maps/kanto-rby/46.png")
                ' Each key is stored exactly as written. The dictionaries use the default string
                ' comparer, which is ordinal and case-sensitive, so SS-Anne or ss_anne would not
                ' find this entry.
                .Add("generation-i", "kanto", "ss-anne", "https://www.serebii.net/pokearth/maps/kanto-rby/47.png") '',isn't canon but does exist
                ' pokemon-tower holds the file without a floor suffix, and floors 1f to 7f each
                ' have their own file. The floor keys differ from the bare key only by that
                ' suffix.
                .Add("generation-i", "kanto", "pokemon-tower", "https://www.serebii.net/pokearth/maps/kanto-rby/48.png")       '',isn't canon but does exist
                .Add("generation-i", "kanto", "pokemon-tower-1f", "https://www.serebii.net/pokearth/maps/kanto-rby/48-1f.png")       '',isn't canon but does exist
                .Add("generation-i", "kanto", "pokemon-tower-2f", "https://www.serebii.net/pokearth/maps/kanto-rby/48-2f.png")       '',isn't canon but does exist
                .Add("generation-i", "kanto", "pokemon-tower-3f", "https://www.serebii.net/pokearth/maps/kanto-rby/48-3f.png")       '',isn't canon but does exist
                .Add("generation-i", "kanto", "pokemon-tower-4f", "https://www.serebii.net/pokearth/maps/kanto-rby/48-4f.png")       '',isn't canon but does exist
                .Add("generation-i", "kanto", "pokemon-tower-5f", "https://www.serebii.net/pokearth/maps/kanto-rby/48-5f.png")       '',isn't canon but does exist
                .Add("generation-i", "kanto", "pokemon-tower-6f", "https://www.serebii.net/pokearth/maps/kanto-rby/48-6f.png")       '',isn't canon but does exist
                .Add("generation-i", "kanto", "pokemon-tower-7f", "https://www.serebii.net/pokearth/maps/kanto-rby/48-7f.png")
                ' rocket-hideout also appears under generation-iv johto with a different file. The
                ' region is part of the key path, so neither entry overwrites the other, and the
                ' two-key lookup for kanto returns only this one.
                .Add("generation-i", "kanto", "rocket-hideout", "https://www.serebii.net/pokearth/maps/kanto-rby/49.png")         '',isn't canon but does exist
                ' This uses the same file as saffron-city-silph-co above, so either key resolves
                ' to the same URL.
                .Add("generation-i", "kanto", "silph-co", "https://www.serebii.net/pokearth/maps/kanto-rby/50.png")
                ' kanto-safari-zone holds the base file. The four area keys below map to files
                ' 51-area1 to 51-area4, so each file number is one higher than the area number in
                ' the key (area-1-east gives 51-area2). Match keys to files by reading the code,
                ' not by pattern.
                .Add("generation-i", "kanto", "kanto-safari-zone", "https://www.serebii.net/pokearth/maps/kanto-rby/51.png")
                .Add("generation-i", "kanto", "kanto-safari-zone-middle", "https://www.serebii.net/pokearth/maps/kanto-rby/51-area1.png")
                .Add("generation-i", "kanto", "kanto-safari-zone-area-1-east", "https://www.serebii.net/pokearth/maps/kanto-rby/51-area2.png")
                .Add("generation-i", "kanto", "kanto-safari-zone-area-2-north", "https://www.serebii.net/pokearth/maps/kanto-rby/51-area3.png")
                .Add("generation-i", "kanto", "kanto-safari-zone-area-3-west", "https://www.serebii.net/pokearth/maps/kanto-rby/51-area4.png")
                ' This key is unprefixed here, while the Kalos block uses kalos-power-plant. The
                ' two strings differ, so they never collide, whatever their generations.
                .Add("generation-i", "kanto", "power-plant", "https://www.serebii.net/pokearth/maps/kanto-rby/52.png")
                ' seafoam-islands has the bare key plus five floor keys, 1f and b1f to b4f, for
                ' six entries in all.
                .Add("generation-i", "kanto", "seafoam-islands", "https://www.serebii.net/pokearth/maps/kanto-rby/53.png")
                .Add("generation-i", "kanto", "seafoam-islands-1f", "https://www.serebii.net/pokearth/maps/kanto-rby/53-1f.png")
                .Add("generation-i", "kanto", "seafoam-islands-b1f", "https://www.serebii.net/pokearth/maps/kanto-rby/53-b1f.png")
                .Add("generation-i", "kanto", "seafoam-islands-b2f", "https://www.serebii.net/pokearth/maps/kanto-rby/53-b2f.png")
                .Add("generation-i", "kanto", "seafoam-islands-b3f", "https://www.serebii.net/pokearth/maps/kanto-rby/53-b3f.png")
                .Add("generation-i", "kanto", "seafoam-islands-b4f", "https://www.serebii.net/pokearth/maps/kanto-rby/53-b4f.png")
                ' pokemon-mansion follows the same pattern, with floors 1f, 2f, 3f and b1f.
                .Add("generation-i", "kanto", "pokemon-mansion", "https://www.serebii.net/pokearth/maps/kanto-rby/54.png")
                .Add("generation-i", "kanto", "pokemon-mansion-1f", "https://www.serebii.net/pokearth/maps/kanto-rby/54-1f.png")
                .Add("generation-i", "kanto", "pokemon-mansion-2f", "https://www.serebii.net/pokearth/maps/kanto-rby/54-2f.png")
                .Add("generation-i", "kanto", "pokemon-mansion-3f", "https://www.serebii.net/pokearth/maps/kanto-rby/54-3f.png")
                .Add("generation-i", "kanto", "pokemon-mansion-b1f", "https://www.serebii.net/pokearth/maps/kanto-rby/54-b1f.png")
                ' The -1 set of victory road floors stays in generation-i with the same file
                ' layout. The -2 set further down uses generation-ii and a different image folder,
                ' and the differing suffix also keeps the key strings apart.
                .Add("generation-i", "kanto", "kanto-victory-road-1", "https://www.serebii.net/pokearth/maps/kanto-rby/55.png")
                .Add("generation-i", "kanto", "kanto-victory-road-1-1f", "https://www.serebii.net/pokearth/maps/kanto-rby/55-1f.png")
                .Add("generation-i", "kanto", "kanto-victory-road-1-2f", "https://www.serebii.net/pokearth/maps/kanto-rby/55-2f.png")
                ' Both victory road sets have 1f, 2f and 3f. Switching between them changes only
                ' the digit after kanto-victory-road, plus the generation argument for a three-key
                ' lookup.
                .Add("generation-i", "kanto", "kanto-victory-road-1-3f", "https://www.serebii.net/pokearth/maps/kanto-rby/55-3f.png")
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                '                             KANTO - FRLG                        -
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .Add("generation-ii", "kanto", "kanto-victory-road-2", "https://www.serebii.net/pokearth/maps/kanto2nd/55.png")
                .Add("generation-ii", "kanto", "kanto-victory-road-2-1f", "https://www.serebii.net/pokearth/maps/kanto2nd/55-1f.png")
                .Add("generation-ii", "kanto", "kanto-victory-road-2-2f", "https://www.serebii.net/pokearth/maps/kanto2nd/55-2f.png")
                .Add("generation-ii", "kanto", "kanto-victory-road-2-3f", "https://www.serebii.net/pokearth/maps/kanto2nd/55-3f.png")
                ' This is the first generation-iii call, so it creates that generation's
                ' dictionary with a kanto bucket. Everything from here through birth-island is
                ' generation-iii kanto and uses .png files.
                .Add("generation-iii", "kanto", "one-island", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/57.png")
                .Add("generation-iii", "kanto", "treasure-beach", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/58.png")
                .Add("generation-iii", "kanto", "kindle-road", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/59.png")
                ' The bare mt-ember key takes the 60-base file. No entry here uses a plain 60
                ' file.
                .Add("generation-iii", "kanto", "mt-ember", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/60-base.png")
                ' Key and file suffix do not line up word for word: mt-ember-area maps to
                ' summitpath1f, mt-ember-cave to summitpath3f and mt-ember-inside to summitpath2f.
                ' Lookups use the key text; the file name is only data.
                .Add("generation-iii", "kanto", "mt-ember-area", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/60-summitpath1f.png")
                .Add("generation-iii", "kanto", "mt-ember-cave", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/60-summitpath3f.png")
                .Add("generation-iii", "kanto", "mt-ember-inside", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/60-summitpath2f.png")
                ' This key and the b1f to b3f keys after it use the rubypath files for 1f, b1f,
                ' b2f and b3f.
                .Add("generation-iii", "kanto", "mt-ember-1f-cave-behind-team-rocket", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/60-rubypath1f.png")
                .Add("generation-iii", "kanto", "mt-ember-b1f", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/60-rubypathb1f.png")
                .Add("generation-iii", "kanto", "mt-ember-b2f", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/60-rubypathb2f.png")
                .Add("generation-iii", "kanto", "mt-ember-b3f", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/60-rubypathb3f.png")
                .Add("generation-iii", "kanto", "mt-ember-summit", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/60-summit.png")
                ' From two-island onward, each island town takes the next file number in this
                ' folder, with its surrounding areas interleaved in between.
                .Add("generation-iii", "kanto", "two-island", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/61.png")
                .Add("generation-iii", "kanto", "cape-brink", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/62.png")
                ' three-island, three-isle-port and three-isle-path use both island and isle, and
                ' each must be requested exactly as written.
                .Add("generation-iii", "kanto", "three-island", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/63.png")
                .Add("generation-iii", "kanto", "three-isle-port", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/64.png")
                .Add("generation-iii", "kanto", "three-isle-path", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/65.png")
                .Add("generation-iii", "kanto", "bond-bridge", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/66.png")
                .Add("generation-iii", "kanto", "berry-forest", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/67.png")
                .Add("generation-iii", "kanto", "four-island", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/68.png")
                ' icefall-cave and icefall-cave-1f store the same URL (file 69-1f-1). The entrance
                ' and waterfall keys take 69-1f-2 and 69-1f-3, so four keys point into the 69-1f
                ' family.
                .Add("generation-iii", "kanto", "icefall-cave", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/69-1f-1.png")
                .Add("generation-iii", "kanto", "icefall-cave-entrance", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/69-1f-2.png")
                .Add("generation-iii", "kanto", "icefall-cave-1f", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/69-1f-1.png")
                .Add("generation-iii", "kanto", "icefall-cave-b1f", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/69-b1f.png")
                .Add("generation-iii", "kanto", "icefall-cave-waterfall", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/69-1f-3.png")
                .Add("generation-iii", "kanto", "five-island", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/70.png")
                .Add("generation-iii", "kanto", "five-isle-meadow", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/71.png")
                .Add("generation-iii", "kanto", "memorial-pillar", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/72.png")
                .Add("generation-iii", "kanto", "water-labyrinth", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/73.png")
                .Add("generation-iii", "kanto", "resort-gorgeous", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/74.png")
                .Add("generation-iii", "kanto", "rocket-warehouse", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/75.png")
                ' The bare lost-cave key takes the entrance file. Room keys 1 to 10 map to room1
                ' to room10, and lost-cave-item-rooms takes room11.
                .Add("generation-iii", "kanto", "lost-cave", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/76-entrance.png")
                .Add("generation-iii", "kanto", "lost-cave-room-1", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/76-room1.png")
                .Add("generation-iii", "kanto", "lost-cave-room-2", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/76-room2.png")
                .Add("generation-iii", "kanto", "lost-cave-room-3", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/76-room3.png")
                .Add("generation-iii", "kanto", "lost-cave-room-4", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/76-room4.png")
                .Add("generation-iii", "kanto", "lost-cave-room-5", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/76-room5.png")
                .Add("generation-iii", "kanto", "lost-cave-room-6", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/76-room6.png")
                .Add("generation-iii", "kanto", "lost-cave-room-7", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/76-room7.png")
                .Add("generation-iii", "kanto", "lost-cave-room-8", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/76-room8.png")
                .Add("generation-iii", "kanto", "lost-cave-room-9", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/76-room9.png")
                .Add("generation-iii", "kanto", "lost-cave-room-10", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/76-room10.png")
                .Add("generation-iii", "kanto", "lost-cave-item-rooms", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/76-room11.png")
                .Add("generation-iii", "kanto", "six-island", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/77.png")
                .Add("generation-iii", "kanto", "water-path", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/78.png")
                .Add("generation-iii", "kanto", "ruin-valley", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/79.png")
                ' dotted-hole has only this bare key, even though its file carries a 1f suffix; no
                ' floor keys exist for it.
                .Add("generation-iii", "kanto", "dotted-hole", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/80-1f.png")
                .Add("generation-iii", "kanto", "green-path", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/81.png")
                .Add("generation-iii", "kanto", "pattern-bush", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/82.png")
                .Add("generation-iii", "kanto", "outcast-island", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/83.png")
                ' The bare key and the nine lettered keys a to i all store file 84.png, so ten
                ' different lookups return one image. The Hoenn block repeats this layout with
                ' hoenn-altering-cave and file 70.
                .Add("generation-iii", "kanto", "kanto-altering-cave", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/84.png")      '',isn't canon but does exist
                .Add("generation-iii", "kanto", "kanto-altering-cave-a", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/84.png")
                .Add("generation-iii", "kanto", "kanto-altering-cave-b", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/84.png")
                .Add("generation-iii", "kanto", "kanto-altering-cave-c", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/84.png")
                .Add("generation-iii", "kanto", "kanto-altering-cave-d", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/84.png")
                .Add("generation-iii", "kanto", "kanto-altering-cave-e", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/84.png")
                .Add("generation-iii", "kanto", "kanto-altering-cave-f", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/84.png")
                .Add("generation-iii", "kanto", "kanto-altering-cave-g", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/84.png")
                .Add("generation-iii", "kanto", "kanto-altering-cave-h", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/84.png")
                .Add("generation-iii", "kanto", "kanto-altering-cave-i", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/84.png")
                .Add("generation-iii", "kanto", "seven-island", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/85.png")
                .Add("generation-iii", "kanto", "trainer-tower", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/86.png")
                .Add("generation-iii", "kanto", "canyon-entrance", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/87.png")
                .Add("generation-iii", "kanto", "sevault-canyon", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/88.png")
                .Add("generation-iii", "kanto", "tanoby-ruins", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/89.png")
                .Add("generation-iii", "kanto", "navel-rock", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/90.png")
                ' This is the last generation-iii kanto entry. The generation-iii dictionary gets
                ' its second region, hoenn, only when the Hoenn block starts.
                .Add("generation-iii", "kanto", "birth-island", "https://www.serebii.net/pokearth/maps/kanto-frlg/th/91.png")
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                '                             JOHTO                               -
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .Add("generation-iv", "johto", "", "https://archives.bulbagarden.net/media/upload/2/2e/Johto_Town_Map_GSC.png")
                ' Routes 29 to 46 map to files 1 to 18, so the file number is the route number
                ' minus 28: route 35 gives 7.png and route 45 gives 17.png. Routes 47 and 48
                ' further down do not follow this offset.
                .Add("generation-iv", "johto", "johto-route-29", "https://www.serebii.net/pokearth/maps/johto-hgss/1.png")
                .Add("generation-iv", "johto", "johto-route-30", "https://www.serebii.net/pokearth/maps/johto-hgss/2.png")
                .Add("generation-iv", "johto", "johto-route-31", "https://www.serebii.net/pokearth/maps/johto-hgss/3.png")
                .Add("generation-iv", "johto", "johto-route-32", "https://www.serebii.net/pokearth/maps/johto-hgss/4.png")
                .Add("generation-iv", "johto", "johto-route-33", "https://www.serebii.net/pokearth/maps/johto-hgss/5.png")
                .Add("generation-iv", "johto", "johto-route-34", "https://www.serebii.net/pokearth/maps/johto-hgss/6.png")
                .Add("generation-iv", "johto", "johto-route-35", "https://www.serebii.net/pokearth/maps/johto-hgss/7.png")
                .Add("generation-iv", "johto", "johto-route-36", "https://www.serebii.net/pokearth/maps/johto-hgss/8.png")
                .Add("generation-iv", "johto", "johto-route-37", "https://www.serebii.net/pokearth/maps/johto-hgss/9.png")
                .Add("generation-iv", "johto", "johto-route-38", "https://www.serebii.net/pokearth/maps/johto-hgss/10.png")
                .Add("generation-iv", "johto", "johto-route-39", "https://www.serebii.net/pokearth/maps/johto-hgss/11.png")
                .Add("generation-iv", "johto", "johto-route-40", "https://www.serebii.net/pokearth/maps/johto-hgss/12.png")
                .Add("generation-iv", "johto", "johto-route-41", "https://www.serebii.net/pokearth/maps/johto-hgss/13.png")
                .Add("generation-iv", "johto", "johto-route-42", "https://www.serebii.net/pokearth/maps/johto-hgss/14.png")
                .Add("generation-iv", "johto", "johto-route-43", "https://www.serebii.net/pokearth/maps/johto-hgss/15.png")
                .Add("generation-iv", "johto", "johto-route-44", "https://www.serebii.net/pokearth/maps/johto-hgss/16.png")
                .Add("generation-iv", "johto", "johto-route-45", "https://www.serebii.net/pokearth/maps/johto-hgss/17.png")
                .Add("generation-iv", "johto", "johto-route-46", "https://www.serebii.net/pokearth/maps/johto-hgss/18.png")
                ' The towns from new-bark-town to blackthorn-city take files 19 to 27 in sequence.
                ' mahogany-town is added later with file 49, outside that run.
                .Add("generation-iv", "johto", "new-bark-town", "https://www.serebii.net/pokearth/maps/johto-hgss/19.png")
                .Add("generation-iv", "johto", "cherrygrove-city", "https://www.serebii.net/pokearth/maps/johto-hgss/20.png")
                .Add("generation-iv", "johto", "violet-city", "https://www.serebii.net/pokearth/maps/johto-hgss/21.png")
                .Add("generation-iv", "johto", "azalea-town", "https://www.serebii.net/pokearth/maps/johto-hgss/22.png")
                .Add("generation-iv", "johto", "goldenrod-city", "https://www.serebii.net/pokearth/maps/johto-hgss/23.png")
                .Add("generation-iv", "johto", "ecruteak-city", "https://www.serebii.net/pokearth/maps/johto-hgss/24.png")
                .Add("generation-iv", "johto", "olivine-city", "https://www.serebii.net/pokearth/maps/johto-hgss/25.png")
                .Add("generation-iv", "johto", "cianwood-city", "https://www.serebii.net/pokearth/maps/johto-hgss/26.png")
                .Add("generation-iv", "johto", "blackthorn-city", "https://www.serebii.net/pokearth/maps/johto-hgss/27.png")
                ' The bare sprout-tower key lives in generation-iv, but its 2f and 3f floor keys
                ' are added under generation-v further down. A three-key lookup for a floor must
                ' therefore use generation-v.
                .Add("generation-iv", "johto", "sprout-tower", "https://www.serebii.net/pokearth/maps/johto-hgss/28.png")
                .Add("generation-iv", "johto", "ruins-of-alph", "https://www.serebii.net/pokearth/maps/johto-hgss/29.png")
                .Add("generation-iv", "johto", "slowpoke-well", "https://www.serebii.net/pokearth/maps/johto-hgss/30.png")
                .Add("generation-iv", "johto", "union-cave", "https://www.serebii.net/pokearth/maps/johto-hgss/31.png")
                .Add("generation-iv", "johto", "ilex-forest", "https://www.serebii.net/pokearth/maps/johto-hgss/32.png")
                .Add("generation-iv", "johto", "radio-tower", "https://www.serebii.net/pokearth/maps/johto-hgss/33.png")
                .Add("generation-iv", "johto", "national-park", "https://www.serebii.net/pokearth/maps/johto-hgss/34.png")
                ' mt-mortar uses file 35 and burned-tower uses 37. Their floor keys are in the
                ' generation-v group below, not here.
                .Add("generation-iv", "johto", "mt-mortar", "https://www.serebii.net/pokearth/maps/johto-hgss/35.png")
                .Add("generation-iv", "johto", "burned-tower", "https://www.serebii.net/pokearth/maps/johto-hgss/37.png")
                .Add("generation-iv", "johto", "dark-cave", "https://www.serebii.net/pokearth/maps/johto-hgss/38.png")
                .Add("generation-iv", "johto", "whirl-islands", "https://www.serebii.net/pokearth/maps/johto-hgss/39.png")
                ' This key is mt-silver-cave, while its floor keys below use the shorter
                ' mt-silver- prefix, so the floors cannot be found by appending to this key.
                .Add("generation-iv", "johto", "mt-silver-cave", "https://www.serebii.net/pokearth/maps/johto-hgss/40.png")
                .Add("generation-iv", "johto", "dragons-den", "https://www.serebii.net/pokearth/maps/johto-hgss/41.png")
                .Add("generation-iv", "johto", "lake-of-rage", "https://www.serebii.net/pokearth/maps/johto-hgss/42.png")
                .Add("generation-iv", "johto", "ice-path", "https://www.serebii.net/pokearth/maps/johto-hgss/43.png")
                ' This is the same location string as the generation-i kanto rocket-hideout.
                ' Because the region differs, both entries exist, and
                ' Images("johto","rocket-hideout") returns only this file.
                .Add("generation-iv", "johto", "rocket-hideout", "https://www.serebii.net/pokearth/maps/johto-hgss/46.png")  '',isn't canon but does exist
                .Add("generation-iv", "johto", "johto-lighthouse", "https://www.serebii.net/pokearth/maps/johto-hgss/47.png")
                .Add("generation-iv", "johto", "goldenrod-tunnel", "https://www.serebii.net/pokearth/maps/johto-hgss/48.png")
                .Add("generation-iv", "johto", "mahogany-town", "https://www.serebii.net/pokearth/maps/johto-hgss/49.png")
                ' Routes 47 and 48 use files 51 and 52, so the minus-28 offset of routes 29 to 46
                ' does not carry over.
                .Add("generation-iv", "johto", "johto-route-47", "https://www.serebii.net/pokearth/maps/johto-hgss/51.png")
                .Add("generation-iv", "johto", "johto-route-48", "https://www.serebii.net/pokearth/maps/johto-hgss/52.png")
                ' The unprefixed battle-frontier key exists only in johto; Hoenn uses the separate
                ' key hoenn-battle-frontier.
                .Add("generation-iv", "johto", "battle-frontier", "https://www.serebii.net/pokearth/maps/johto-hgss/53.png")
                .Add("generation-iv", "johto", "pokeathlon-dome", "https://www.serebii.net/pokearth/maps/johto-hgss/54.png")
                .Add("generation-iv", "johto", "cliff-edge-gate", "https://www.serebii.net/pokearth/maps/johto-hgss/55.png")
                .Add("generation-iv", "johto", "cliff-cave", "https://www.serebii.net/pokearth/maps/johto-hgss/56.png")
                .Add("generation-iv", "johto", "embedded-tower", "https://www.serebii.net/pokearth/maps/johto-hgss/57.png")
                .Add("generation-iv", "johto", "frontier-access", "https://www.serebii.net/pokearth/maps/johto-hgss/58.png")
                .Add("generation-iv", "johto", "safari-zone-gate", "https://www.serebii.net/pokearth/maps/johto-hgss/59.png")
                ' johto-safari-zone is the bare key. safari-zone-gate is a separate entry, and the
                ' twelve zone keys added later share the johto-safari-zone-zone- prefix.
                .Add("generation-iv", "johto", "johto-safari-zone", "https://www.serebii.net/pokearth/maps/johto-hgss/60.png")
                .Add("generation-iv", "johto", "bellchime-trail", "https://www.serebii.net/pokearth/maps/johto-hgss/62.png")
                .Add("generation-iv", "johto", "bell-tower", "https://www.serebii.net/pokearth/maps/johto-hgss/63.png")
                ' Insertion order inside a region dictionary has no effect on lookups, so
                ' sinjoh-ruins can follow bell-tower even though its file number is lower.
                .Add("generation-iv", "johto", "sinjoh-ruins", "https://www.serebii.net/pokearth/maps/johto-hgss/61.png")
                ' The mt-silver floor keys are added out of numeric order (2f, 1f-top, 4f,
                ' outside, 1f and so on). The inner dictionary is keyed by string, so that order
                ' does not matter to either indexer.
                .Add("generation-iv", "johto", "mt-silver-2f", "https://www.serebii.net/pokearth/maps/johto-hgss/40-2f.png")
                .Add("generation-iv", "johto", "mt-silver-1f-top", "https://www.serebii.net/pokearth/maps/johto-hgss/40-1ftop.png")
                .Add("generation-iv", "johto", "mt-silver-4f", "https://www.serebii.net/pokearth/maps/johto-hgss/40-4f.png")
                .Add("generation-iv", "johto", "mt-silver-outside", "https://www.serebii.net/pokearth/maps/johto-hgss/40-outside.png")
                .Add("generation-iv", "johto", "mt-silver-1f", "https://www.serebii.net/pokearth/maps/johto-hgss/40-1f.png")
                .Add("generation-iv", "johto", "mt-silver-mountainside", "https://www.serebii.net/pokearth/maps/johto-hgss/40-mountainside.png")
                .Add("generation-iv", "johto", "mt-silver-3f", "https://www.serebii.net/pokearth/maps/johto-hgss/40-3f.png")
                .Add("generation-iv", "johto", "mt-silver-top", "https://www.serebii.net/pokearth/maps/johto-hgss/40-top.png")
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                '                        JOHTO - Sum/Win                          -
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .Add("generation-v", "johto", "mt-mortar-lower-cave", "https://www.serebii.net/pokearth/maps/johto2nd/35-1f-2.png")
                .Add("generation-v", "johto", "mt-mortar-upper-cave", "https://www.serebii.net/pokearth/maps/johto2nd/35-1f-3.png")
                .Add("generation-v", "johto", "mt-mortar-b1f", "https://www.serebii.net/pokearth/maps/johto2nd/35-b1f.png")
                .Add("generation-v", "johto", "burned-tower-1f", "https://www.serebii.net/pokearth/maps/johto2nd/37-1f.png")
                .Add("generation-v", "johto", "burned-tower-b1f", "https://www.serebii.net/pokearth/maps/johto2nd/37-b1f.png")
                ' The two dark-cave entrance keys are generation-v, while the bare dark-cave is
                ' generation-iv. Images("johto","dark-cave") finds only the generation-iv file and
                ' neither entrance.
                .Add("generation-v", "johto", "dark-cave-violet-city-entrance", "https://www.serebii.net/pokearth/maps/johto2nd/38-route31.png")
                .Add("generation-v", "johto", "dark-cave-blackthorn-city-entrance", "https://www.serebii.net/pokearth/maps/johto2nd/38-route45.png")
                .Add("generation-v", "johto", "ice-path-1f", "https://www.serebii.net/pokearth/maps/johto2nd/43-1f.png")
                .Add("generation-v", "johto", "ice-path-b1f", "https://www.serebii.net/pokearth/maps/johto2nd/43-b1f.png")
                .Add("generation-v", "johto", "ice-path-b2f", "https://www.serebii.net/pokearth/maps/johto2nd/43-b2f.png")
                .Add("generation-v", "johto", "ice-path-b3f", "https://www.serebii.net/pokearth/maps/johto2nd/43-b3f.png")
                ' mt-mortar-1f comes after the lower and upper cave keys. All four mt-mortar
                ' sub-keys are generation-v, with files from the same numbered family.
                .Add("generation-v", "johto", "mt-mortar-1f", "https://www.serebii.net/pokearth/maps/johto2nd/35-1f.png")
                ' Only ruins-of-alph-interior-a exists. No b or later interior key is defined, so
                ' such lookups miss.
                .Add("generation-v", "johto", "ruins-of-alph-outside", "https://www.serebii.net/pokearth/maps/johto2nd/29-outside.png")
                .Add("generation-v", "johto", "ruins-of-alph-interior-a", "https://www.serebii.net/pokearth/maps/johto2nd/29-inside.png")
                ' slowpoke-well-1f and slowpoke-well-b1f are generation-v, while the bare
                ' slowpoke-well is generation-iv.
                .Add("generation-v", "johto", "slowpoke-well-1f", "https://www.serebii.net/pokearth/maps/johto2nd/30-1f.png")
                .Add("generation-v", "johto", "slowpoke-well-b1f", "https://www.serebii.net/pokearth/maps/johto2nd/30-b1f.png")
                .Add("generation-v", "johto", "sprout-tower-2f", "https://www.serebii.net/pokearth/maps/johto2nd/28-2f.png")
                .Add("generation-v", "johto", "sprout-tower-3f", "https://www.serebii.net/pokearth/maps/johto2nd/28-3f.png")
                ' The comment headings have no effect on where entries go; each call's generation
                ' argument decides the bucket. The bell-tower floors 1f to 10f and the roof return
                ' to generation-iv, so Images("generation-v","johto","bell-tower-2f") throws.
                .Add("generation-iv", "johto", "bell-tower-2f", "https://www.serebii.net/pokearth/maps/johto-hgss/63-2f.png")
                .Add("generation-iv", "johto", "bell-tower-3f", "https://www.serebii.net/pokearth/maps/johto-hgss/63-3f.png")
                .Add("generation-iv", "johto", "bell-tower-4f", "https://www.serebii.net/pokearth/maps/johto-hgss/63-4f.png")
                .Add("generation-iv", "johto", "bell-tower-5f", "https://www.serebii.net/pokearth/maps/johto-hgss/63-5f.png")
                .Add("generation-iv", "johto", "bell-tower-6f", "https://www.serebii.net/pokearth/maps/johto-hgss/63-6f.png")
                .Add("generation-iv", "johto", "bell-tower-7f", "https://www.serebii.net/pokearth/maps/johto-hgss/63-7f.png")
                .Add("generation-iv", "johto", "bell-tower-8f", "https://www.serebii.net/pokearth/maps/johto-hgss/63-8f.png")
                .Add("generation-iv", "johto", "bell-tower-9f", "https://www.serebii.net/pokearth/maps/johto-hgss/63-9f.png")
                .Add("generation-iv", "johto", "bell-tower-10f", "https://www.serebii.net/pokearth/maps/johto-hgss/63-10f.png")
                ' The roof key maps to the 63-top file, so here the key and the file suffix
                ' differ.
                .Add("generation-iv", "johto", "bell-tower-roof", "https://www.serebii.net/pokearth/maps/johto-hgss/63-top.png")
                .Add("generation-iv", "johto", "bell-tower-1f", "https://www.serebii.net/pokearth/maps/johto-hgss/63-1f.png")
                ' The union-cave floors 1f, b1f and b2f go to generation-v, while the
                ' whirl-islands floors after them go to generation-iv.
                .Add("generation-v", "johto", "union-cave-1f", "https://www.serebii.net/pokearth/maps/johto2nd/31-1f.png")
                .Add("generation-v", "johto", "union-cave-b1f", "https://www.serebii.net/pokearth/maps/johto2nd/31-b1f.png")
                .Add("generation-v", "johto", "union-cave-b2f", "https://www.serebii.net/pokearth/maps/johto2nd/31-b2f.png")
                .Add("generation-iv", "johto", "whirl-islands-1f", "https://www.serebii.net/pokearth/maps/johto-hgss/39-1f.png")
                .Add("generation-iv", "johto", "whirl-islands-b1f", "https://www.serebii.net/pokearth/maps/johto-hgss/39-b1f.png")
                ' The -x key is generation-iv and the -y key two entries down is generation-v, and
                ' their URLs come from different folders. A three-key lookup must pair each key
                ' with its own generation, while the two-key lookup finds either.
                .Add("generation-iv", "johto", "whirl-islands-empty-floor-x", "https://www.serebii.net/pokearth/maps/johto-c/39-b1fmiddle.png")
                .Add("generation-iv", "johto", "whirl-islands-b2f", "https://www.serebii.net/pokearth/maps/johto-hgss/39-b2f.png")
                .Add("generation-v", "johto", "whirl-islands-empty-floor-y", "https://www.serebii.net/pokearth/maps/johto2nd/39-b2finner.png")
                .Add("generation-iv", "johto", "whirl-islands-b3f", "https://www.serebii.net/pokearth/maps/johto-hgss/39-b3f.png")
                ' There are twelve zone keys, each with its own file. The key suffix and file name
                ' mostly match, but beach maps to rockybeach, so keys cannot be generated from
                ' file names.
                .Add("generation-iv", "johto", "johto-safari-zone-zone-peak", "https://www.serebii.net/pokearth/maps/johto-hgss/60-peak.png")
                .Add("generation-iv", "johto", "johto-safari-zone-zone-desert", "https://www.serebii.net/pokearth/maps/johto-hgss/60-desert.png")
                .Add("generation-iv", "johto", "johto-safari-zone-zone-plains", "https://www.serebii.net/pokearth/maps/johto-hgss/60-plains.png")
                .Add("generation-iv", "johto", "johto-safari-zone-zone-meadow", "https://www.serebii.net/pokearth/maps/johto-hgss/60-meadow.png")
                .Add("generation-iv", "johto", "johto-safari-zone-zone-forest", "https://www.serebii.net/pokearth/maps/johto-hgss/60-forest.png")
                .Add("generation-iv", "johto", "johto-safari-zone-zone-swamp", "https://www.serebii.net/pokearth/maps/johto-hgss/60-swamp.png")
                .Add("generation-iv", "johto", "johto-safari-zone-zone-marshland", "https://www.serebii.net/pokearth/maps/johto-hgss/60-marshland.png")
                .Add("generation-iv", "johto", "johto-safari-zone-zone-mountain", "https://www.serebii.net/pokearth/maps/johto-hgss/60-mountain.png")
                .Add("generation-iv", "johto", "johto-safari-zone-zone-beach", "https://www.serebii.net/pokearth/maps/johto-hgss/60-rockybeach.png")
                .Add("generation-iv", "johto", "johto-safari-zone-zone-wasteland", "https://www.serebii.net/pokearth/maps/johto-hgss/60-wasteland.png")
                .Add("generation-iv", "johto", "johto-safari-zone-zone-savannah", "https://www.serebii.net/pokearth/maps/johto-hgss/60-savannah.png")
                .Add("generation-iv", "johto", "johto-safari-zone-zone-wetland", "https://www.serebii.net/pokearth/maps/johto-hgss/60-wetland.png")
                ' This battle-tower key is generation-iv johto, while generation-viii sinnoh has
                ' its own battle-tower key. The two live in different generation and region
                ' dictionaries, so neither overwrites the other. This URL also points outside the
                ' map folders used by the rest of the block.
                .Add("generation-iv", "johto", "battle-tower", "https://www.serebii.net/platinum/battle/tower.png")
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                '                        HOENN - Frlg/e                           -
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .Add("generation-vi", "hoenn", "https://archives.bulbagarden.net/media/upload/8/80/Hoenn_ORAS_Map.png")
                ' generation-iii already exists from the Kanto block, so this call only adds a
                ' hoenn bucket to it, and Images("generation-iii","hoenn","") returns this URL
                ' alone.
                .Add("generation-iii", "hoenn", "https://archives.bulbagarden.net/media/upload/1/1f/Hoenn_RSE_Map.png")
                ' These meteor-falls, granite-cave and mt-pyre sub-keys are .jpg files under
                ' generation-vi. The matching bare keys (meteor-falls, granite-cave, mt-pyre) are
                ' generation-iii .png entries further down.
                .Add("generation-vi", "hoenn", "meteor-falls-area", "https://www.serebii.net/pokearth/maps/hoenn-oras/64-1f.jpg")
                .Add("generation-vi", "hoenn", "meteor-falls-back", "https://www.serebii.net/pokearth/maps/hoenn-oras/64-b1froom2.jpg")
                .Add("generation-vi", "hoenn", "meteor-falls-b1f", "https://www.serebii.net/pokearth/maps/hoenn-oras/64-b1f.jpg")
                ' The backsmall-room suffix is matched as written. Its file is 64-1froom2, while
                ' meteor-falls-back takes 64-b1froom2.
                .Add("generation-vi", "hoenn", "meteor-falls-backsmall-room", "https://www.serebii.net/pokearth/maps/hoenn-oras/64-1froom2.jpg")
                .Add("generation-vi", "hoenn", "granite-cave-1f", "https://www.serebii.net/pokearth/maps/hoenn-oras/53-1f.jpg")
                .Add("generation-vi", "hoenn", "granite-cave-b1f", "https://www.serebii.net/pokearth/maps/hoenn-oras/53-b1f.jpg")
                .Add("generation-vi", "hoenn", "granite-cave-b2f", "https://www.serebii.net/pokearth/maps/hoenn-oras/53-b2f.jpg")
                ' granite-cave-1fsmall-room, like meteor-falls-backsmall-room, joins words without
                ' a hyphen, and callers must use that exact form.
                .Add("generation-vi", "hoenn", "granite-cave-1fsmall-room", "https://www.serebii.net/pokearth/maps/hoenn-oras/53-1froom2.jpg")
                .Add("generation-vi", "hoenn", "mt-pyre-1f", "https://www.serebii.net/pokearth/maps/hoenn-oras/66-1f.jpg")
                .Add("generation-vi", "hoenn", "mt-pyre-2f", "https://www.serebii.net/pokearth/maps/hoenn-oras/66-2f.jpg")
                .Add("generation-vi", "hoenn", "mt-pyre-3f", "https://www.serebii.net/pokearth/maps/hoenn-oras/66-3f.jpg")
                .Add("generation-vi", "hoenn", "mt-pyre-4f", "https://www.serebii.net/pokearth/maps/hoenn-oras/66-4f.jpg")
                ' mt-pyre-1f to 4f are generation-vi, but 5f and 6f are generation-iii. Reading
                ' all six floors through the three-key indexer therefore needs two different
                ' generation arguments.
                .Add("generation-iii", "hoenn", "mt-pyre-5f", "https://www.serebii.net/pokearth/maps/hoenn-th/66-5f.png")
                .Add("generation-iii", "hoenn", "mt-pyre-6f", "https://www.serebii.net/pokearth/maps/hoenn-th/66-6f.png")
                ' mt-pyre-outside and mt-pyre-summit are generation-vi .jpg entries, next to the
                ' generation-iii 5f and 6f.
                .Add("generation-vi", "hoenn", "mt-pyre-outside", "https://www.serebii.net/pokearth/maps/hoenn-oras/66-outside.jpg")
                .Add("generation-vi", "hoenn", "mt-pyre-summit", "https://www.serebii.net/pokearth/maps/hoenn-oras/66-summit.jpg")
                ' For cave-of-origin, the entrance key takes 57-1f and the 1f key takes 57-1f-2,
                ' followed by b1f to b4f. The bare cave-of-origin key, with file 57, comes later
                ' in the block.
                .Add("generation-iii", "hoenn", "cave-of-origin-entrance", "https://www.serebii.net/pokearth/maps/hoenn-th/57-1f.png")
                .Add("generation-iii", "hoenn", "cave-of-origin-1f", "https://www.serebii.net/pokearth/maps/hoenn-th/57-1f-2.png")
                .Add("generation-iii", "hoenn", "cave-of-origin-b1f", "https://www.serebii.net/pokearth/maps/hoenn-th/57-b1f.png")
                .Add("generation-iii", "hoenn", "cave-of-origin-b2f", "https://www.serebii.net/pokearth/maps/hoenn-th/57-b2f.png")
                .Add("generation-iii", "hoenn", "cave-of-origin-b3f", "https://www.serebii.net/pokearth/maps/hoenn-th/57-b3f.png")
                .Add("generation-iii", "hoenn", "cave-of-origin-b4f", "https://www.serebii.net/pokearth/maps/hoenn-th/57-b4f.png")
                ' Hoenn victory road has floor keys 1f, b1f and b2f; the bare hoenn-victory-road
                ' key is added further down.
                .Add("generation-iii", "hoenn", "hoenn-victory-road-1f", "https://www.serebii.net/pokearth/maps/hoenn-th/80-1f.png")
                .Add("generation-iii", "hoenn", "hoenn-victory-road-b1f", "https://www.serebii.net/pokearth/maps/hoenn-th/80-b1f.png")
                .Add("generation-iii", "hoenn", "hoenn-victory-road-b2f", "https://www.serebii.net/pokearth/maps/hoenn-th/80-b2f.png")
                ' shoal-cave-area takes the ht-r1 file and shoal-cave-b1f takes the lt-b1f file.
                ' The file names carry extra prefixes that the keys do not.
                .Add("generation-iii", "hoenn", "shoal-cave-area", "https://www.serebii.net/pokearth/maps/hoenn-th/65-ht-r1.png")
                .Add("generation-iii", "hoenn", "shoal-cave-b1f", "https://www.serebii.net/pokearth/maps/hoenn-th/65-lt-b1f.png")
                ' Only 1f, 3f, 5f and apex exist for sky-pillar, and apex maps to file 67-6f.
                ' sky-pillar-2f is not a key, so it throws from the three-key indexer and yields
                ' an empty list from the two-key one.
                .Add("generation-iii", "hoenn", "sky-pillar-1f", "https://www.serebii.net/pokearth/maps/hoenn-th/67-1f.png")
                .Add("generation-iii", "hoenn", "sky-pillar-3f", "https://www.serebii.net/pokearth/maps/hoenn-th/67-3f.png")
                .Add("generation-iii", "hoenn", "sky-pillar-5f", "https://www.serebii.net/pokearth/maps/hoenn-th/67-5f.png")
                .Add("generation-iii", "hoenn", "sky-pillar-apex", "https://www.serebii.net/pokearth/maps/hoenn-th/67-6f.png")
                ' Safari-zone keys such as nwmach-bike-area and neacro-bike-area are matched
                ' exactly as written; the files use the words northwest and northeast instead.
                .Add("generation-iii", "hoenn", "hoenn-safari-zone-nwmach-bike-area", "https://www.serebii.net/pokearth/maps/hoenn-th/59-northwest.png")
                .Add("generation-iii", "hoenn", "hoenn-safari-zone-neacro-bike-area", "https://www.serebii.net/pokearth/maps/hoenn-th/59-northeast.png")
                .Add("generation-iii", "hoenn", "hoenn-safari-zone-sw", "https://www.serebii.net/pokearth/maps/hoenn-th/59-southwest.png")
                .Add("generation-iii", "hoenn", "hoenn-safari-zone-se", "https://www.serebii.net/pokearth/maps/hoenn-th/59-southeast.png")
                .Add("generation-iii", "hoenn", "hoenn-safari-zone-expansion-beach", "https://www.serebii.net/pokearth/maps/hoenn-th/59-extentionsouth.png")
                .Add("generation-iii", "hoenn", "hoenn-safari-zone-expansion-north", "https://www.serebii.net/pokearth/maps/hoenn-th/59-extentionnorth.png")
                ' The lettered keys a to i, plus the bare hoenn-altering-cave added later, all
                ' store file 70, from a folder separate from the other generation-iii Hoenn files.
                .Add("generation-iii", "hoenn", "hoenn-altering-cave-a", "https://www.serebii.net/pokearth/maps/hoenn-em/70.png")        '',isn't canon but does exist
                .Add("generation-iii", "hoenn", "hoenn-altering-cave-b", "https://www.serebii.net/pokearth/maps/hoenn-em/70.png")
                .Add("generation-iii", "hoenn", "hoenn-altering-cave-c", "https://www.serebii.net/pokearth/maps/hoenn-em/70.png")
                .Add("generation-iii", "hoenn", "hoenn-altering-cave-d", "https://www.serebii.net/pokearth/maps/hoenn-em/70.png")
                .Add("generation-iii", "hoenn", "hoenn-altering-cave-e", "https://www.serebii.net/pokearth/maps/hoenn-em/70.png")
                .Add("generation-iii", "hoenn", "hoenn-altering-cave-f", "https://www.serebii.net/pokearth/maps/hoenn-em/70.png")
                .Add("generation-iii", "hoenn", "hoenn-altering-cave-g", "https://www.serebii.net/pokearth/maps/hoenn-em/70.png")
                .Add("generation-iii", "hoenn", "hoenn-altering-cave-h", "https://www.serebii.net/pokearth/maps/hoenn-em/70.png")
                .Add("generation-iii", "hoenn", "hoenn-altering-cave-i", "https://www.serebii.net/pokearth/maps/hoenn-em/70.png")
                ' City file numbers do not follow key order: petalburg-city is 37 and
                ' slateport-city is 40. The other towns and cities fill the numbers from 35 to 50
                ' further down.
                .Add("generation-iii", "hoenn", "petalburg-city", "https://www.serebii.net/pokearth/maps/hoenn-th/37.png")
                .Add("generation-iii", "hoenn", "slateport-city", "https://www.serebii.net/pokearth/maps/hoenn-th/40.png")
                .Add("generation-iii", "hoenn", "lilycove-city", "https://www.serebii.net/pokearth/maps/hoenn-th/46.png")
                .Add("generation-iii", "hoenn", "mossdeep-city", "https://www.serebii.net/pokearth/maps/hoenn-th/47.png")
                .Add("generation-iii", "hoenn", "sootopolis-city", "https://www.serebii.net/pokearth/maps/hoenn-th/49.png")
                .Add("generation-iii", "hoenn", "ever-grande-city", "https://www.serebii.net/pokearth/maps/hoenn-th/50.png")
                ' The bare meteor-falls key is generation-iii, while its sub-area keys are
                ' generation-vi. Asking generation-vi for meteor-falls throws, and so does asking
                ' generation-iii for meteor-falls-b1f.
                .Add("generation-iii", "hoenn", "meteor-falls", "https://www.serebii.net/pokearth/maps/hoenn-th/64.png")
                .Add("generation-iii", "hoenn", "rusturf-tunnel", "https://www.serebii.net/pokearth/maps/hoenn-th/52.png")
                .Add("generation-iii", "hoenn", "granite-cave", "https://www.serebii.net/pokearth/maps/hoenn-th/53.png")
                .Add("generation-iii", "hoenn", "petalburg-woods", "https://www.serebii.net/pokearth/maps/hoenn-th/51.png")
                .Add("generation-iii", "hoenn", "jagged-pass", "https://www.serebii.net/pokearth/maps/hoenn-th/56.png")
                .Add("generation-iii", "hoenn", "fiery-path", "https://www.serebii.net/pokearth/maps/hoenn-th/79.png")
                .Add("generation-iii", "hoenn", "mt-pyre", "https://www.serebii.net/pokearth/maps/hoenn-th/66.png")
                .Add("generation-iii", "hoenn", "seafloor-cavern", "https://www.serebii.net/pokearth/maps/hoenn-th/60.png")
                .Add("generation-iii", "hoenn", "cave-of-origin", "https://www.serebii.net/pokearth/maps/hoenn-th/57.png")
                .Add("generation-iii", "hoenn", "hoenn-victory-road", "https://www.serebii.net/pokearth/maps/hoenn-th/80.png")
                .Add("generation-iii", "hoenn", "shoal-cave", "https://www.serebii.net/pokearth/maps/hoenn-th/65.png")
                .Add("generation-iii", "hoenn", "new-mauville", "https://www.serebii.net/pokearth/maps/hoenn-th/54.png")
                .Add("generation-iii", "hoenn", "abandoned-ship", "https://www.serebii.net/pokearth/maps/hoenn-th/63.png")
                .Add("generation-iii", "hoenn", "sky-pillar", "https://www.serebii.net/pokearth/maps/hoenn-th/67.png")
                ' Routes 101 to 134 map to files 1 to 34, so the file number is the route number
                ' minus 100: hoenn-route-120 gives 20.png.
                .Add("generation-iii", "hoenn", "hoenn-route-101", "https://www.serebii.net/pokearth/maps/hoenn-th/1.png")
                .Add("generation-iii", "hoenn", "hoenn-route-102", "https://www.serebii.net/pokearth/maps/hoenn-th/2.png")
                .Add("generation-iii", "hoenn", "hoenn-route-103", "https://www.serebii.net/pokearth/maps/hoenn-th/3.png")
                .Add("generation-iii", "hoenn", "hoenn-route-104", "https://www.serebii.net/pokearth/maps/hoenn-th/4.png")
                .Add("generation-iii", "hoenn", "hoenn-route-105", "https://www.serebii.net/pokearth/maps/hoenn-th/5.png")
                .Add("generation-iii", "hoenn", "hoenn-route-106", "https://www.serebii.net/pokearth/maps/hoenn-th/6.png")
                .Add("generation-iii", "hoenn", "hoenn-route-107", "https://www.serebii.net/pokearth/maps/hoenn-th/7.png")
                .Add("generation-iii", "hoenn", "hoenn-route-108", "https://www.serebii.net/pokearth/maps/hoenn-th/8.png")
                .Add("generation-iii", "hoenn", "hoenn-route-109", "https://www.serebii.net/pokearth/maps/hoenn-th/9.png")
                .Add("generation-iii", "hoenn", "hoenn-route-110", "https://www.serebii.net/pokearth/maps/hoenn-th/10.png")
                .Add("generation-iii", "hoenn", "hoenn-route-111", "https://www.serebii.net/pokearth/maps/hoenn-th/11.png")
                .Add("generation-iii", "hoenn", "hoenn-route-112", "https://www.serebii.net/pokearth/maps/hoenn-th/12.png")
                .Add("generation-iii", "hoenn", "hoenn-route-113", "https://www.serebii.net/pokearth/maps/hoenn-th/13.png")
                .Add("generation-iii", "hoenn", "hoenn-route-114", "https://www.serebii.net/pokearth/maps/hoenn-th/14.png")
                .Add("generation-iii", "hoenn", "hoenn-route-115", "https://www.serebii.net/pokearth/maps/hoenn-th/15.png")
                .Add("generation-iii", "hoenn", "hoenn-route-116", "https://www.serebii.net/pokearth/maps/hoenn-th/16.png")
                .Add("generation-iii", "hoenn", "hoenn-route-117", "https://www.serebii.net/pokearth/maps/hoenn-th/17.png")
                .Add("generation-iii", "hoenn", "hoenn-route-118", "https://www.serebii.net/pokearth/maps/hoenn-th/18.png")
                .Add("generation-iii", "hoenn", "hoenn-route-119", "https://www.serebii.net/pokearth/maps/hoenn-th/19.png")
                .Add("generation-iii", "hoenn", "hoenn-route-120", "https://www.serebii.net/pokearth/maps/hoenn-th/20.png")
                .Add("generation-iii", "hoenn", "hoenn-route-121", "https://www.serebii.net/pokearth/maps/hoenn-th/21.png")
                .Add("generation-iii", "hoenn", "hoenn-route-122", "https://www.serebii.net/pokearth/maps/hoenn-th/22.png")
                .Add("generation-iii", "hoenn", "hoenn-route-123", "https://www.serebii.net/pokearth/maps/hoenn-th/23.png")
                .Add("generation-iii", "hoenn", "hoenn-route-124", "https://www.serebii.net/pokearth/maps/hoenn-th/24.png")
                .Add("generation-iii", "hoenn", "hoenn-route-125", "https://www.serebii.net/pokearth/maps/hoenn-th/25.png")
                .Add("generation-iii", "hoenn", "hoenn-route-126", "https://www.serebii.net/pokearth/maps/hoenn-th/26.png")
                .Add("generation-iii", "hoenn", "hoenn-route-127", "https://www.serebii.net/pokearth/maps/hoenn-th/27.png")
                .Add("generation-iii", "hoenn", "hoenn-route-128", "https://www.serebii.net/pokearth/maps/hoenn-th/28.png")
                .Add("generation-iii", "hoenn", "hoenn-route-129", "https://www.serebii.net/pokearth/maps/hoenn-th/29.png")
                .Add("generation-iii", "hoenn", "hoenn-route-130", "https://www.serebii.net/pokearth/maps/hoenn-th/30.png")
                .Add("generation-iii", "hoenn", "hoenn-route-131", "https://www.serebii.net/pokearth/maps/hoenn-th/31.png")
                .Add("generation-iii", "hoenn", "hoenn-route-132", "https://www.serebii.net/pokearth/maps/hoenn-th/32.png")
                .Add("generation-iii", "hoenn", "hoenn-route-133", "https://www.serebii.net/pokearth/maps/hoenn-th/33.png")
                .Add("generation-iii", "hoenn", "hoenn-route-134", "https://www.serebii.net/pokearth/maps/hoenn-th/34.png")
                ' This is the bare key for the safari zone; its six area keys listed earlier are
                ' separate entries.
                .Add("generation-iii", "hoenn", "hoenn-safari-zone", "https://www.serebii.net/pokearth/maps/hoenn-th/59.png") '',isn't canon but does exist
                .Add("generation-iii", "hoenn", "dewford-town", "https://www.serebii.net/pokearth/maps/hoenn-th/39.png")
                .Add("generation-iii", "hoenn", "pacifidlog-town", "https://www.serebii.net/pokearth/maps/hoenn-th/48.png")
                ' magma-hideout is generation-iii, but its URL is a .jpg from the folder the
                ' generation-vi entries use. team-magma-hideout further down is a different key
                ' with a .png file, and neither key aliases the other.
                .Add("generation-iii", "hoenn", "magma-hideout", "https://www.serebii.net/pokearth/maps/hoenn-oras/75.jpg")
                .Add("generation-iii", "hoenn", "mirage-tower", "https://www.serebii.net/pokearth/maps/hoenn-th/71.png")
                .Add("generation-iii", "hoenn", "desert-underpass", "https://www.serebii.net/pokearth/maps/hoenn-th/69.png")
                .Add("generation-iii", "hoenn", "artisan-cave", "https://www.serebii.net/pokearth/maps/hoenn-th/82.png")
                ' This is the tenth key that shares file 70 with the lettered altering-cave keys.
                .Add("generation-iii", "hoenn", "hoenn-altering-cave", "https://www.serebii.net/pokearth/maps/hoenn-em/70.png") '',isn't canon but does exist
                .Add("generation-iii", "hoenn", "littleroot-town", "https://www.serebii.net/pokearth/maps/hoenn-th/35.png")
                .Add("generation-iii", "hoenn", "oldale-town", "https://www.serebii.net/pokearth/maps/hoenn-th/36.png")
                .Add("generation-iii", "hoenn", "lavaridge-town", "https://www.serebii.net/pokearth/maps/hoenn-th/44.png")
                .Add("generation-iii", "hoenn", "fallarbor-town", "https://www.serebii.net/pokearth/maps/hoenn-th/43.png")
                .Add("generation-iii", "hoenn", "verdanturf-town", "https://www.serebii.net/pokearth/maps/hoenn-th/42.png")
                .Add("generation-iii", "hoenn", "mauville-city", "https://www.serebii.net/pokearth/maps/hoenn-th/41.png")
                .Add("generation-iii", "hoenn", "rustboro-city", "https://www.serebii.net/pokearth/maps/hoenn-th/38.png")
                .Add("generation-iii", "hoenn", "fortree-city", "https://www.serebii.net/pokearth/maps/hoenn-th/45.png")
                ' An empty URL is stored, not skipped.
                ' Images("generation-iii","hoenn","underwater") returns "" without throwing, and
                ' the two-key lookup adds "" to its list. Any caller that uses the result as an
                ' address must test for an empty string first.
                .Add("generation-iii", "hoenn", "underwater", "")
                ' Lookups must use the key spelled exactly as it is here.
                .Add("generation-iii", "hoenn", "mt-chimmney", "https://www.serebii.net/pokearth/maps/hoenn-th/55.png")
                .Add("generation-iii", "hoenn", "mirage-island", "https://www.serebii.net/pokearth/maps/hoenn-th/84.png")
                .Add("generation-iii", "hoenn", "southern-island", "https://www.serebii.net/pokearth/maps/hoenn-th/62-island.png")
                .Add("generation-iii", "hoenn", "sealed-chamber", "https://www.serebii.net/pokearth/maps/hoenn-th/61.png")
                .Add("generation-iii", "hoenn", "scorched-slab", "https://www.serebii.net/pokearth/maps/hoenn-th/58.png")
                ' Five keys in a row are stored with empty URLs. They exist as keys, so lookups
                ' succeed and return "" rather than raising KeyNotFoundException.
                .Add("generation-iii", "hoenn", "island-cave", "")
                .Add("generation-iii", "hoenn", "desert-ruins", "")
                .Add("generation-iii", "hoenn", "ancient-tomb", "")
                .Add("generation-iii", "hoenn", "inside-of-truck", "")
                .Add("generation-iii", "hoenn", "secret-base", "")
                ' hoenn-battle-tower is generation-iii; the johto and sinnoh battle-tower keys are
                ' different strings.
                .Add("generation-iii", "hoenn", "hoenn-battle-tower", "https://www.serebii.net/pokearth/maps/hoenn-th/85.png")
                ' This is the first generation-iv hoenn entry, so the generation-iv dictionary
                ' gains a hoenn bucket here and Hoenn now has entries in generations iii, iv and
                ' vi. The URL is a .jpg from the folder used by the generation-vi entries.
                .Add("generation-iv", "hoenn", "hoenn-pokemon-league", "https://www.serebii.net/pokearth/maps/hoenn-oras/101.jpg") '',isn't canon but does exist
                .Add("generation-iii", "hoenn", "team-aqua-hideout", "https://www.serebii.net/pokearth/maps/hoenn-th/74.png")
                ' More generation-iv Hoenn keys follow, all .jpg and interleaved with
                ' generation-iii ones; each call's own generation argument decides where it goes.
                .Add("generation-iv", "hoenn", "sea-mauville", "https://www.serebii.net/pokearth/maps/hoenn-oras/98.jpg")
                .Add("generation-iii", "hoenn", "team-magma-hideout", "https://www.serebii.net/pokearth/maps/hoenn-th/75-room1.png")
                .Add("generation-iv", "hoenn", "battle-resort", "https://www.serebii.net/pokearth/maps/hoenn-oras/87.jpg")
                .Add("generation-iii", "hoenn", "ss-tidal", "https://www.serebii.net/pokearth/maps/hoenn-th/81.png")
                .Add("generation-iv", "hoenn", "mirage-forest", "https://www.serebii.net/pokearth/maps/hoenn-oras/102.jpg")
                .Add("generation-iv", "hoenn", "mirage-cave", "https://www.serebii.net/pokearth/maps/hoenn-oras/99.jpg")
                .Add("generation-iv", "hoenn", "mirage-mountain", "https://www.serebii.net/pokearth/maps/hoenn-oras/100.jpg")
                .Add("generation-iv", "hoenn", "trackless-forest", "https://www.serebii.net/pokearth/maps/hoenn-oras/92.jpg")
                .Add("generation-iv", "hoenn", "pathless-plain", "https://www.serebii.net/pokearth/maps/hoenn-oras/93.jpg")
                .Add("generation-iv", "hoenn", "nameless-cavern", "https://www.serebii.net/pokearth/maps/hoenn-oras/94.jpg")
                ' fabled-cave takes the 95-cave file, while the others in this group use plain
                ' numbered files.
                .Add("generation-iv", "hoenn", "fabled-cave", "https://www.serebii.net/pokearth/maps/hoenn-oras/95-cave.jpg")
                .Add("generation-iv", "hoenn", "gnarled-den", "https://www.serebii.net/pokearth/maps/hoenn-oras/96.jpg")
                .Add("generation-iv", "hoenn", "cresent-isle", "https://www.serebii.net/pokearth/maps/hoenn-oras/97.jpg")
                .Add("generation-iv", "hoenn", "secret-islet", "https://www.serebii.net/pokearth/maps/hoenn-oras/89.jpg")
                .Add("generation-iv", "hoenn", "soaring-in-the-sky", "https://www.serebii.net/pokearth/maps/hoenn-oras/88.jpg") '',isn't canon but does exist
                .Add("generation-iv", "hoenn", "secret-shore", "https://www.serebii.net/pokearth/maps/hoenn-oras/90.jpg")
                .Add("generation-iv", "hoenn", "secret-meadow", "https://www.serebii.net/pokearth/maps/hoenn-oras/91.jpg")
                ' roaming-hoenn has no image URL and is stored as "", like the other empty
                ' entries.
                .Add("generation-iii", "hoenn", "roaming-hoenn", "")
                .Add("generation-iii", "hoenn", "terra-cave", "https://www.serebii.net/pokearth/maps/hoenn-th/73.png")
                .Add("generation-iii", "hoenn", "marine-cave", "https://www.serebii.net/pokearth/maps/hoenn-th/72.png")
                .Add("generation-iii", "hoenn", "faraway-island", "https://www.serebii.net/pokearth/maps/hoenn-th/78.png")
                ' This is the last Hoenn entry, and it is generation-iii.
                .Add("generation-iii", "hoenn", "hoenn-battle-frontier", "https://www.serebii.net/pokearth/maps/hoenn-th/68.png")
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                '                              SINNOH                            -
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .Add("generation-iv", "sinnoh", "https://archives.bulbagarden.net/media/upload/a/ac/Sinnoh.png")
                ' This is the first generation-viii call in the table, so the generation-viii
                ' dictionary is created here, before generation-vii, which first appears in the
                ' Alola block.
                .Add("generation-viii", "sinnoh", "https://archives.bulbagarden.net/media/upload/f/f8/Sinnoh_BDSP.png")
                ' Every Sinnoh location key is generation-viii, and generation-iv sinnoh holds
                ' only the region map, so Images("generation-iv","sinnoh","canalave-city") throws.
                .Add("generation-viii", "sinnoh", "canalave-city", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/60.jpg")
                .Add("generation-viii", "sinnoh", "eterna-city", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/44.jpg")
                .Add("generation-viii", "sinnoh", "pastoria-city", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/56.jpg")
                .Add("generation-viii", "sinnoh", "sunyshore-city", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/66.jpg")
                ' sinnoh-pokemon-league carries the region prefix, as do hoenn-pokemon-league,
                ' unova-pokemon-league, kalos-pokemon-league and alola-pokemon-league, so each
                ' region's league is a distinct key.
                .Add("generation-viii", "sinnoh", "sinnoh-pokemon-league", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/68.jpg")
                ' oreburgh-mine has a bare key plus 1f and b1f floors. oreburgh-gate, further
                ' down, is a separate key with its own floors.
                .Add("generation-viii", "sinnoh", "oreburgh-mine", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/37.jpg")
                .Add("generation-viii", "sinnoh", "oreburgh-mine-1f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/37-1f.jpg")
                .Add("generation-viii", "sinnoh", "oreburgh-mine-b1f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/37-b1f.jpg")
                .Add("generation-viii", "sinnoh", "valley-windworks", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/40.jpg")
                ' eterna-forest and fuego-ironworks in the next call store the same file, 42.jpg.
                ' The two keys are independent entries, so changing one leaves the other as it is.
                .Add("generation-viii", "sinnoh", "eterna-forest", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/42.jpg")
                .Add("generation-viii", "sinnoh", "fuego-ironworks", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/42.jpg")
                ' mt-coronet has the bare key plus sub-keys for entrances, floors and exterior
                ' areas, and each sub-key is found only by its full string.
                .Add("generation-viii", "sinnoh", "mt-coronet", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/46.jpg")
                .Add("generation-viii", "sinnoh", "mt-coronet-1f-route-207", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/46-route207entrance.jpg")
                .Add("generation-viii", "sinnoh", "mt-coronet-2f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/46-2f.jpg")
                .Add("generation-viii", "sinnoh", "mt-coronet-3f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/46-3f.jpg")
                ' The blizzard exterior key and, further down, mt-coronet-1f-from-exterior both
                ' store the 46-top file.
                .Add("generation-viii", "sinnoh", "mt-coronet-exterior-snowfall", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/46-snowarea.jpg")
                .Add("generation-viii", "sinnoh", "mt-coronet-exterior-blizzard", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/46-top.jpg")
                .Add("generation-viii", "sinnoh", "mt-coronet-4f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/46-4f.jpg")
                ' No image is recorded for this small room; the key exists with an empty URL.
                .Add("generation-viii", "sinnoh", "mt-coronet-4f-small-room", "")
                .Add("generation-viii", "sinnoh", "mt-coronet-5f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/46-5f.jpg")
                .Add("generation-viii", "sinnoh", "mt-coronet-6f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/46-6f.jpg")
                .Add("generation-viii", "sinnoh", "mt-coronet-1f-from-exterior", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/46-top.jpg")
                .Add("generation-viii", "sinnoh", "mt-coronet-1f-route-216", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/46-route216entrance.jpg")
                .Add("generation-viii", "sinnoh", "mt-coronet-1f-route-211", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/46-route211entrance.jpg")
                .Add("generation-viii", "sinnoh", "mt-coronet-b1f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/46-b1f.jpg")
                ' Area keys 1 to 6 map directly to files area1 to area6, unlike the Kanto safari
                ' zone, where the numbers are shifted by one.
                .Add("generation-viii", "sinnoh", "great-marsh", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/57.jpg")
                .Add("generation-viii", "sinnoh", "great-marsh-area-1", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/57-area1.jpg")
                .Add("generation-viii", "sinnoh", "great-marsh-area-2", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/57-area2.jpg")
                .Add("generation-viii", "sinnoh", "great-marsh-area-3", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/57-area3.jpg")
                .Add("generation-viii", "sinnoh", "great-marsh-area-4", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/57-area4.jpg")
                .Add("generation-viii", "sinnoh", "great-marsh-area-5", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/57-area5.jpg")
                .Add("generation-viii", "sinnoh", "great-marsh-area-6", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/57-area6.jpg")
                ' solaceon-ruins and solaceon-ruins-2f store the same file. The remaining floor
                ' keys use chamber files whose names cannot be derived from the keys.
                .Add("generation-viii", "sinnoh", "solaceon-ruins", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/50.jpg")
                .Add("generation-viii", "sinnoh", "solaceon-ruins-2f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/50.jpg")
                .Add("generation-viii", "sinnoh", "solaceon-ruins-1f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/50-entrancesidechamber1.jpg")
                .Add("generation-viii", "sinnoh", "solaceon-ruins-b1f-a", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/50-entrancesidechamber2.jpg")
                .Add("generation-viii", "sinnoh", "solaceon-ruins-b1f-b", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/50-fchamber.jpg")
                .Add("generation-viii", "sinnoh", "solaceon-ruins-b1f-c", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/50-fchambersidechamber1.jpg")
                .Add("generation-viii", "sinnoh", "solaceon-ruins-b2f-a", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/50-fchambersidechamber2.jpg")
                ' The b2f set has a and c but no b key, so solaceon-ruins-b2f-b is not defined and
                ' will miss.
                .Add("generation-viii", "sinnoh", "solaceon-ruins-b2f-c", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/50-rchamber.jpg")
                .Add("generation-viii", "sinnoh", "solaceon-ruins-b3f-a", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/50-rchambersidechamber1.jpg")
                .Add("generation-viii", "sinnoh", "solaceon-ruins-b3f-b", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/50-rchambersidechamber2.jpg")
                .Add("generation-viii", "sinnoh", "solaceon-ruins-b3f-c", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/50-ichamber.jpg")
                .Add("generation-viii", "sinnoh", "solaceon-ruins-b3f-d", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/50-ichambersidechamber.jpg")
                .Add("generation-viii", "sinnoh", "solaceon-ruins-b3f-e", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/50-echamber.jpg")
                .Add("generation-viii", "sinnoh", "solaceon-ruins-b4f-a", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/50-echambersidechamber1.jpg")
                .Add("generation-viii", "sinnoh", "solaceon-ruins-b4f-b", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/50-echambersidechamber2.jpg")
                .Add("generation-viii", "sinnoh", "solaceon-ruins-b4f-c", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/50-nchamber.jpg")
                .Add("generation-viii", "sinnoh", "solaceon-ruins-b4f-d", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/50-nchambersidechamber1.jpg")
                ' solaceon-ruins-b5f is the only b5f key, and it maps to the ruinextension file.
                .Add("generation-viii", "sinnoh", "solaceon-ruins-b5f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/50-ruinextension.jpg")
                ' Sinnoh victory road has a bare key plus 1f, 2f, inside-b1f, inside and
                ' inside-exit. The inside keys take files whose names differ from the key text.
                .Add("generation-viii", "sinnoh", "sinnoh-victory-road", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/67.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-victory-road-1f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/67-1f.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-victory-road-2f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/67-2f.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-victory-road-inside-b1f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/67-b1f.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-victory-road-inside", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/67-natdexareab1f.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-victory-road-inside-exit", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/67-natdexexitarea.jpg")
                .Add("generation-viii", "sinnoh", "ravaged-path", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/38.jpg")
                .Add("generation-viii", "sinnoh", "oreburgh-gate", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/35.jpg")
                .Add("generation-viii", "sinnoh", "oreburgh-gate-1f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/35-1f.jpg")
                .Add("generation-viii", "sinnoh", "oreburgh-gate-b1f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/35-b1f.jpg")
                ' stark-mountain and stark-mountain-area store the same file, while the entrance,
                ' inside and heatran-chamber keys each take their own.
                .Add("generation-viii", "sinnoh", "stark-mountain", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/72.jpg")
                .Add("generation-viii", "sinnoh", "stark-mountain-area", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/72.jpg")
                .Add("generation-viii", "sinnoh", "stark-mountain-entrance", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/72-entrance.jpg")
                .Add("generation-viii", "sinnoh", "stark-mountain-inside", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/72-interior.jpg")
                .Add("generation-viii", "sinnoh", "stark-mountain-heatran-chamber", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/72-deepest.jpg")
                ' turnback-cave's bare key has a file, the three pillar keys after it are empty,
                ' and the four before, between and after pillar keys have files. A lookup of a
                ' pillar key therefore returns "".
                .Add("generation-viii", "sinnoh", "turnback-cave", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/76.jpg")
                .Add("generation-viii", "sinnoh", "turnback-cave-pillar-1", "")
                .Add("generation-viii", "sinnoh", "turnback-cave-pillar-2", "")
                .Add("generation-viii", "sinnoh", "turnback-cave-pillar-3", "")
                .Add("generation-viii", "sinnoh", "turnback-cave-before-pillar-1", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/76-betweenentranceand1stpillar.jpg")
                .Add("generation-viii", "sinnoh", "turnback-cave-between-pillars-1-and-2", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/76-between1stand2ndpillars.jpg")
                .Add("generation-viii", "sinnoh", "turnback-cave-between-pillars-2-and-3", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/76-between2ndand3rdpillars.jpg")
                .Add("generation-viii", "sinnoh", "turnback-cave-after-pillar-3", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/76-past3rdpillarroom.jpg")
                ' snowpoint-temple has the bare key plus 1f and b1f to b5f, for seven entries.
                .Add("generation-viii", "sinnoh", "snowpoint-temple", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/65.jpg")
                .Add("generation-viii", "sinnoh", "snowpoint-temple-1f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/65-1f.jpg")
                .Add("generation-viii", "sinnoh", "snowpoint-temple-b1f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/65-b1f.jpg")
                .Add("generation-viii", "sinnoh", "snowpoint-temple-b2f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/65-b2f.jpg")
                .Add("generation-viii", "sinnoh", "snowpoint-temple-b3f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/65-b3f.jpg")
                .Add("generation-viii", "sinnoh", "snowpoint-temple-b4f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/65-b4f.jpg")
                .Add("generation-viii", "sinnoh", "snowpoint-temple-b5f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/65-b5f.jpg")
                .Add("generation-viii", "sinnoh", "wayward-cave", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/45.jpg")
                .Add("generation-viii", "sinnoh", "wayward-cave-1f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/45-1f.jpg")
                .Add("generation-viii", "sinnoh", "wayward-cave-b1f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/45-b1f.jpg")
                ' Both ruin-maniac-cave expansion keys in the next calls store the same expansion
                ' file. The number ranges in those keys (0-9, 10-25) are literal text, not values
                ' the code compares.
                .Add("generation-viii", "sinnoh", "ruin-maniac-cave", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/52.jpg") '',is canon but isn't in the game
                .Add("generation-viii", "sinnoh", "ruin-maniac-cave-0-9-different-unown-caught", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/52-expansion.jpg")
                .Add("generation-viii", "sinnoh", "ruin-maniac-cave-10-25-different-unown-caught", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/52-expansion.jpg")
                .Add("generation-viii", "sinnoh", "trophy-garden", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/58.jpg") '',is canon but isn't in the game
                ' The iron-island b1f and b2f keys use left and right suffixes.
                ' iron-island-b2f-right is added before -left, which has no effect on lookup.
                .Add("generation-viii", "sinnoh", "iron-island", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/61.jpg")
                .Add("generation-viii", "sinnoh", "iron-island-area", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/61-outside.jpg")
                .Add("generation-viii", "sinnoh", "iron-island-1f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/61-1f.jpg")
                .Add("generation-viii", "sinnoh", "iron-island-b1f-left", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/61-b1fleftcave.jpg")
                .Add("generation-viii", "sinnoh", "iron-island-b1f-right", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/61-b1frightcave.jpg")
                .Add("generation-viii", "sinnoh", "iron-island-b2f-right", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/61-b2frightcave.jpg")
                .Add("generation-viii", "sinnoh", "iron-island-b2f-left", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/61-b2fleftcave.jpg")
                .Add("generation-viii", "sinnoh", "iron-island-b3f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/61-b3f.jpg")
                ' old-chateau has nine sub-keys: an entrance, a dining room, the 2f floor, a
                ' private room and five 2f rooms named by position from leftmost to rightmost.
                .Add("generation-viii", "sinnoh", "old-chateau", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/43.jpg") '',is canon but isn't in the game
                .Add("generation-viii", "sinnoh", "old-chateau-entrance", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/43-entrance.jpg")
                .Add("generation-viii", "sinnoh", "old-chateau-dining-room", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/43-diningroom.jpg")
                .Add("generation-viii", "sinnoh", "old-chateau-2f-private-room", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/43-2f5throom.jpg")
                .Add("generation-viii", "sinnoh", "old-chateau-2f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/43-2f.jpg")
                .Add("generation-viii", "sinnoh", "old-chateau-2f-leftmost-room", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/43-2f1stroom.jpg")
                .Add("generation-viii", "sinnoh", "old-chateau-2f-left-room", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/43-2f2nsroom.jpg")
                .Add("generation-viii", "sinnoh", "old-chateau-2f-middle-room", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/43-2f3rdroom.jpg")
                .Add("generation-viii", "sinnoh", "old-chateau-2f-right-room", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/43-2f4throom.jpg")
                .Add("generation-viii", "sinnoh", "old-chateau-2f-rightmost-room", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/43-2frightmostroom.jpg")
                ' lake-verity has before and after variants as separate keys with separate files,
                ' and both must be requested exactly as spelled here.
                .Add("generation-viii", "sinnoh", "lake-verity", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/32.jpg")
                .Add("generation-viii", "sinnoh", "lake-verity-before-galatic-intervention", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/32-beforegalactic.jpg")
                .Add("generation-viii", "sinnoh", "lake-verity-after-galatic-intervention", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/32-aftergalactic.jpg")
                ' lake-valor and lake-valor-area store the same file, and the lake-acuity pair
                ' below does the same. Each lake's cavern key has its own file.
                .Add("generation-viii", "sinnoh", "lake-valor", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/55.jpg")
                .Add("generation-viii", "sinnoh", "lake-valor-area", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/55.jpg")
                .Add("generation-viii", "sinnoh", "lake-valor-cavern", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/55-cave.jpg")
                .Add("generation-viii", "sinnoh", "lake-acuity", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/63.jpg")
                .Add("generation-viii", "sinnoh", "lake-acuity-area", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/63.jpg")
                .Add("generation-viii", "sinnoh", "lake-acuity-cavern", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/63-cave.jpg")
                .Add("generation-viii", "sinnoh", "valor-lakefront", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/54.jpg") '',is canon but isn't in the game
                .Add("generation-viii", "sinnoh", "acuity-lakefront", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/62.jpg") '',is canon but isn't in the game
                ' Routes 201 to 230 map to files 1 to 30, the route number minus 200.
                ' sinnoh-route-211 is the one that takes a suffixed file, 11-west.
                .Add("generation-viii", "sinnoh", "sinnoh-route-201", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/1.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-202", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/2.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-203", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/3.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-204", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/4.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-205", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/5.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-206", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/6.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-207", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/7.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-208", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/8.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-209", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/9.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-210", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/10.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-211", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/11-west.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-212", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/12.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-213", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/13.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-214", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/14.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-215", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/15.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-216", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/16.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-217", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/17.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-218", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/18.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-219", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/19.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-220", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/20.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-221", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/21.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-222", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/22.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-223", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/23.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-224", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/24.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-225", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/25.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-226", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/26.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-227", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/27.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-228", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/28.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-229", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/29.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-route-230", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/30.jpg")
                ' Town and city entries take file numbers that do not follow key order.
                ' twinleaf-town and celestic-town are added at the end of the block.
                .Add("generation-viii", "sinnoh", "sandgem-town", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/33.jpg")
                .Add("generation-viii", "sinnoh", "floaroma-town", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/39.jpg")
                .Add("generation-viii", "sinnoh", "solaceon-town", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/49.jpg")
                .Add("generation-viii", "sinnoh", "jubilife-city", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/34.jpg")
                .Add("generation-viii", "sinnoh", "oreburgh-city", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/36.jpg")
                .Add("generation-viii", "sinnoh", "hearthome-city", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/47.jpg")
                .Add("generation-viii", "sinnoh", "veilstone-city", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/51.jpg")
                .Add("generation-viii", "sinnoh", "snowpoint-city", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/64.jpg")
                .Add("generation-viii", "sinnoh", "spear-pillar", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/89.jpg")
                .Add("generation-viii", "sinnoh", "pal-park", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/90.jpg")
                .Add("generation-viii", "sinnoh", "amity-square", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/94.jpg")
                .Add("generation-viii", "sinnoh", "floaroma-meadow", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/92.jpg")
                .Add("generation-viii", "sinnoh", "fullmoon-island", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/74.jpg")
                .Add("generation-viii", "sinnoh", "sendoff-spring", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/75.jpg")
                .Add("generation-viii", "sinnoh", "flower-paradise", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/78.jpg")
                .Add("generation-viii", "sinnoh", "maniac-tunnel", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/53.jpg")
                .Add("generation-viii", "sinnoh", "galactic-hq", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/83.jpg")
                .Add("generation-viii", "sinnoh", "verity-lakefront", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/95.jpg")
                .Add("generation-viii", "sinnoh", "newmoon-island", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/77.jpg")
                .Add("generation-viii", "sinnoh", "survival-area", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/71.jpg")
                .Add("generation-viii", "sinnoh", "seabreak-path", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/91.jpg")
                ' The two hall-of-origin keys, -1 and -2, use different files. The -2 entry is a
                ' .png from a different folder, although it is stored under generation-viii like
                ' the rest.
                .Add("generation-viii", "sinnoh", "sinnoh-hall-of-origin-1", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/79.jpg")
                ' sinnoh-battle-tower and the battle-tower key a few entries down are both
                ' generation-viii sinnoh, but they are different strings, so both exist with
                ' different files.
                .Add("generation-viii", "sinnoh", "sinnoh-battle-tower", "https://www.serebii.net/brilliantdiamondshiningpearl/battletower.jpg")
                .Add("generation-viii", "sinnoh", "sinnoh-hall-of-origin-2", "https://www.serebii.net/pokearth/maps/sinnoh-pt/79.png") '',isn't canon but works
                .Add("generation-viii", "sinnoh", "distortion-world", "https://www.serebii.net/pokearth/maps/sinnoh-pt/82.png") '',isn't canon but works
                .Add("generation-viii", "sinnoh", "battle-park", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/70.jpg")
                ' This is the same location string as the generation-iv johto battle-tower. The
                ' two-key lookup filters by region first, so Images("sinnoh","battle-tower")
                ' returns only this file.
                .Add("generation-viii", "sinnoh", "battle-tower", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/70-battletower.jpg")
                .Add("generation-viii", "sinnoh", "fight-area", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/69.jpg")
                ' lost-tower has the bare key plus floors 1f to 5f.
                .Add("generation-viii", "sinnoh", "lost-tower", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/48.jpg")
                .Add("generation-viii", "sinnoh", "lost-tower-1f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/48-1f.jpg")
                .Add("generation-viii", "sinnoh", "lost-tower-2f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/48-2f.jpg")
                .Add("generation-viii", "sinnoh", "lost-tower-3f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/48-3f.jpg")
                .Add("generation-viii", "sinnoh", "lost-tower-4f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/48-4f.jpg")
                .Add("generation-viii", "sinnoh", "lost-tower-5f", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/48-5f.jpg")
                .Add("generation-viii", "sinnoh", "twinleaf-town", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/31.jpg")
                .Add("generation-viii", "sinnoh", "celestic-town", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/59.jpg")
                .Add("generation-viii", "sinnoh", "resort-area", "https://www.serebii.net/pokearth/maps/sinnoh-bdsp/73.jpg")
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                '                              Unova                           -
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .Add("generation-v", "unova", "https://www.serebii.net/pokearth/unova.png")
                ' The mystery-zone and faraway-place keys carry no image, and both return "" when
                ' looked up.
                .Add("generation-v", "unova", "unova-mystery-zone", "")
                .Add("generation-v", "unova", "unova-faraway-place", "")
                ' Towns and cities take scattered file numbers (19, 21, 22, 25 and so on), while
                ' routes 1 to 18 below use their own numbers as file names.
                .Add("generation-v", "unova", "nuvema-town", "https://www.serebii.net/pokearth/maps/unova/19.png")
                .Add("generation-v", "unova", "accumula-town", "https://www.serebii.net/pokearth/maps/unova/21.png")
                .Add("generation-v", "unova", "striaton-city", "https://www.serebii.net/pokearth/maps/unova/22.png")
                .Add("generation-v", "unova", "nacrene-city", "https://www.serebii.net/pokearth/maps/unova/25.png")
                .Add("generation-v", "unova", "castelia-city", "https://www.serebii.net/pokearth/maps/unova/28.png")
                .Add("generation-v", "unova", "nimbasa-city", "https://www.serebii.net/pokearth/maps/unova/31.png")
                ' Requests must match the spelling driftevil-city exactly.
                .Add("generation-v", "unova", "driftevil-city", "https://www.serebii.net/pokearth/maps/unova/33.png")
                .Add("generation-v", "unova", "mistralton-city", "https://www.serebii.net/pokearth/maps/unova/37.png")
                .Add("generation-v", "unova", "icirrus-city", "https://www.serebii.net/pokearth/maps/unova/40.png")
                .Add("generation-v", "unova", "opelucid-city", "https://www.serebii.net/pokearth/maps/unova/46.png")
                ' Routes 1 to 18 use files 1 to 18; routes 19 to 23, added later, use an offset.
                .Add("generation-v", "unova", "unova-route-1", "https://www.serebii.net/pokearth/maps/unova/1.png")
                .Add("generation-v", "unova", "unova-route-2", "https://www.serebii.net/pokearth/maps/unova/2.png")
                .Add("generation-v", "unova", "unova-route-3", "https://www.serebii.net/pokearth/maps/unova/3.png")
                .Add("generation-v", "unova", "unova-route-4", "https://www.serebii.net/pokearth/maps/unova/4.png")
                .Add("generation-v", "unova", "unova-route-5", "https://www.serebii.net/pokearth/maps/unova/5.png")
                .Add("generation-v", "unova", "unova-route-6", "https://www.serebii.net/pokearth/maps/unova/6.png")
                .Add("generation-v", "unova", "unova-route-7", "https://www.serebii.net/pokearth/maps/unova/7.png")
                .Add("generation-v", "unova", "unova-route-8", "https://www.serebii.net/pokearth/maps/unova/8.png")
                .Add("generation-v", "unova", "unova-route-9", "https://www.serebii.net/pokearth/maps/unova/9.png")
                .Add("generation-v", "unova", "unova-route-10", "https://www.serebii.net/pokearth/maps/unova/10.png")
                .Add("generation-v", "unova", "unova-route-11", "https://www.serebii.net/pokearth/maps/unova/11.png")
                .Add("generation-v", "unova", "unova-route-12", "https://www.serebii.net/pokearth/maps/unova/12.png")
                .Add("generation-v", "unova", "unova-route-13", "https://www.serebii.net/pokearth/maps/unova/13.png")
                .Add("generation-v", "unova", "unova-route-14", "https://www.serebii.net/pokearth/maps/unova/14.png")
                .Add("generation-v", "unova", "unova-route-15", "https://www.serebii.net/pokearth/maps/unova/15.png")
                .Add("generation-v", "unova", "unova-route-16", "https://www.serebii.net/pokearth/maps/unova/16.png")
                .Add("generation-v", "unova", "unova-route-17", "https://www.serebii.net/pokearth/maps/unova/17.png")
                .Add("generation-v", "unova", "unova-route-18", "https://www.serebii.net/pokearth/maps/unova/18.png")
                ' dreamyard, pinwheel-forest and desert-resort each have a bare key and two
                ' sub-keys, each sub-key with its own file.
                .Add("generation-v", "unova", "dreamyard", "https://www.serebii.net/pokearth/maps/unova/23.png")
                .Add("generation-v", "unova", "dreamyard-area", "https://www.serebii.net/pokearth/maps/unova/23-main.png")
                .Add("generation-v", "unova", "dreamyard-b1f", "https://www.serebii.net/pokearth/maps/unova/23-basement.png")
                .Add("generation-v", "unova", "pinwheel-forest", "https://www.serebii.net/pokearth/maps/unova/26.png")
                .Add("generation-v", "unova", "pinwheel-forest-outside", "https://www.serebii.net/pokearth/maps/unova/26-outside.png")
                .Add("generation-v", "unova", "pinwheel-forest-inside", "https://www.serebii.net/pokearth/maps/unova/26-inside.png")
                .Add("generation-v", "unova", "desert-resort", "https://www.serebii.net/pokearth/maps/unova/29.png") '',is canon but isn't in the game
                .Add("generation-v", "unova", "desert-resort-entrance", "https://www.serebii.net/pokearth/maps/unova/29-entrance.png")
                .Add("generation-v", "unova", "desert-resort-area", "https://www.serebii.net/pokearth/maps/unova/29-desert.png")
                ' relic-castle-a to relic-castle-d map to files b1f to b4f, so a gives b1f and d
                ' gives b4f.
                .Add("generation-v", "unova", "relic-castle", "https://www.serebii.net/pokearth/maps/unova/30.png")
                .Add("generation-v", "unova", "relic-castle-a", "https://www.serebii.net/pokearth/maps/unova/30-b1f.png")
                .Add("generation-v", "unova", "relic-castle-b", "https://www.serebii.net/pokearth/maps/unova/30-b2f.png")
                .Add("generation-v", "unova", "relic-castle-c", "https://www.serebii.net/pokearth/maps/unova/30-b3f.png")
                .Add("generation-v", "unova", "relic-castle-d", "https://www.serebii.net/pokearth/maps/unova/30-b4f.png")
                .Add("generation-v", "unova", "cold-storage", "https://www.serebii.net/pokearth/maps/unova/34.png") '',is canon but isn't in the game
                ' chargestone-cave has 1f, b1f and b2f sub-keys plus the bare key.
                .Add("generation-v", "unova", "chargestone-cave", "https://www.serebii.net/pokearth/maps/unova/36.png")
                .Add("generation-v", "unova", "chargestone-cave-1f", "https://www.serebii.net/pokearth/maps/unova/36-1f.png")
                .Add("generation-v", "unova", "chargestone-cave-b1f", "https://www.serebii.net/pokearth/maps/unova/36-b1f.png")
                .Add("generation-v", "unova", "chargestone-cave-b2f", "https://www.serebii.net/pokearth/maps/unova/36-b2f.png")
                .Add("generation-v", "unova", "twist-mountain", "https://www.serebii.net/pokearth/maps/unova/39.png")
                .Add("generation-v", "unova", "dragonspiral-tower", "https://www.serebii.net/pokearth/maps/unova/41.png")
                .Add("generation-v", "unova", "dragonspiral-tower-entrance", "https://www.serebii.net/pokearth/maps/unova/41-entrance.png")
                .Add("generation-v", "unova", "dragonspiral-tower-outside", "https://www.serebii.net/pokearth/maps/unova/41-outside.png")
                .Add("generation-v", "unova", "dragonspiral-tower-1f", "https://www.serebii.net/pokearth/maps/unova/41-1f.png")
                .Add("generation-v", "unova", "dragonspiral-tower-2f", "https://www.serebii.net/pokearth/maps/unova/41-2f.png")
                ' unova-victory-road and its outside key have files. The fourteen unknown-area
                ' keys after them, numbered 53 to 66, all store "".
                .Add("generation-v", "unova", "unova-victory-road", "https://www.serebii.net/pokearth/maps/unova/47.png")
                .Add("generation-v", "unova", "unova-victory-road-outside", "https://www.serebii.net/pokearth/maps/unova/47-outside.png")
                ' The same suffix numbers (53 to 60) also appear in the reversal-mountain keys
                ' further down, but the prefixes differ, so the keys do not collide.
                .Add("generation-v", "unova", "unova-victory-road-unknown-area-53", "")
                .Add("generation-v", "unova", "unova-victory-road-unknown-area-54", "")
                .Add("generation-v", "unova", "unova-victory-road-unknown-area-55", "")
                .Add("generation-v", "unova", "unova-victory-road-unknown-area-56", "")
                .Add("generation-v", "unova", "unova-victory-road-unknown-area-57", "")
                .Add("generation-v", "unova", "unova-victory-road-unknown-area-58", "")
                .Add("generation-v", "unova", "unova-victory-road-unknown-area-59", "")
                .Add("generation-v", "unova", "unova-victory-road-unknown-area-60", "")
                .Add("generation-v", "unova", "unova-victory-road-unknown-area-61", "")
                .Add("generation-v", "unova", "unova-victory-road-unknown-area-62", "")
                .Add("generation-v", "unova", "unova-victory-road-unknown-area-63", "")
                .Add("generation-v", "unova", "unova-victory-road-unknown-area-64", "")
                .Add("generation-v", "unova", "unova-victory-road-unknown-area-65", "")
                .Add("generation-v", "unova", "unova-victory-road-unknown-area-66", "")
                ' The 7f key is the only floor key in this victory road set that has a file.
                .Add("generation-v", "unova", "unova-victory-road-7f", "https://www.serebii.net/pokearth/maps/unova/47-7f.png")
                .Add("generation-v", "unova", "lacunosa-town", "https://www.serebii.net/pokearth/maps/unova/49.png") '',is canon but isn't in the game
                .Add("generation-v", "unova", "undella-town", "https://www.serebii.net/pokearth/maps/unova/52.png")
                .Add("generation-v", "unova", "anville-town", "https://www.serebii.net/pokearth/maps/unova/43.png")
                .Add("generation-v", "unova", "unova-pokemon-league", "https://www.serebii.net/pokearth/maps/unova/48.png")
                .Add("generation-v", "unova", "ns-castle", "https://www.serebii.net/pokearth/maps/unova/63.png")
                ' royal-unova stores an empty URL.
                .Add("generation-v", "unova", "royal-unova", "") '',is canon but not in game
                .Add("generation-v", "unova", "gear-station", "https://www.serebii.net/pokearth/maps/unova/62.png") '',fit canon but it doesn't exist in the game
                .Add("generation-v", "unova", "battle-subway", "") '',fit canon but it doesn't exist in the game
                .Add("generation-v", "unova", "musical-theater", "") '',fit canon but it doesn't exist in the game
                .Add("generation-v", "unova", "black-city", "https://www.serebii.net/pokearth/maps/unova/55.png")
                .Add("generation-v", "unova", "white-forest", "https://www.serebii.net/pokearth/maps/unova/56.png")
                .Add("generation-v", "unova", "unity-tower", "https://www.serebii.net/pokearth/maps/unova/66.png")
                .Add("generation-v", "unova", "wellspring-cave", "https://www.serebii.net/pokearth/maps/unova/24.png") '',fit canon but it doesn't exist in the game
                .Add("generation-v", "unova", "mistralton-cave", "https://www.serebii.net/pokearth/maps/unova/35.png")
                .Add("generation-v", "unova", "rumination-field", "https://www.serebii.net/pokearth/maps/unova/26-ruminationfield.png") '',fit canon but it doesn't exist in the game
                ' celestial-tower has floors 2f to 5f but no 1f key.
                .Add("generation-v", "unova", "celestial-tower", "https://www.serebii.net/pokearth/maps/unova/38.png")
                .Add("generation-v", "unova", "celestial-tower-2f", "https://www.serebii.net/pokearth/maps/unova/38-2f.png")
                .Add("generation-v", "unova", "celestial-tower-3f", "https://www.serebii.net/pokearth/maps/unova/38-3f.png")
                .Add("generation-v", "unova", "celestial-tower-4f", "https://www.serebii.net/pokearth/maps/unova/38-4f.png")
                .Add("generation-v", "unova", "celestial-tower-5f", "https://www.serebii.net/pokearth/maps/unova/38-5f.png")
                .Add("generation-v", "unova", "moor-of-icirrus", "https://www.serebii.net/pokearth/maps/unova/42.png")
                .Add("generation-v", "unova", "unova-shopping-mall", "") '',fit canon but it doesn't exist in the game
                ' challengers-cave has the bare key plus 1f, b1f and b2f.
                .Add("generation-v", "unova", "challengers-cave", "https://www.serebii.net/pokearth/maps/unova/45.png")
                .Add("generation-v", "unova", "challengers-cave-1f", "https://www.serebii.net/pokearth/maps/unova/45-1f.png")
                .Add("generation-v", "unova", "challengers-cave-b1f", "https://www.serebii.net/pokearth/maps/unova/45-b1f.png")
                .Add("generation-v", "unova", "challengers-cave-b2f", "https://www.serebii.net/pokearth/maps/unova/45-b2f.png")
                ' poke-transfer-lab is stored without a URL.
                .Add("generation-v", "unova", "poke-transfer-lab", "")
                ' giant-chasm has four sub-keys whose names (outside, area, forest, forest-cave)
                ' differ from their file suffixes (outside, plains, innercave, deepestcave).
                .Add("generation-v", "unova", "giant-chasm", "https://www.serebii.net/pokearth/maps/unova/51.png")
                .Add("generation-v", "unova", "giant-chasm-outside", "https://www.serebii.net/pokearth/maps/unova/51-outside.png")
                .Add("generation-v", "unova", "giant-chasm-area", "https://www.serebii.net/pokearth/maps/unova/51-plains.png")
                .Add("generation-v", "unova", "giant-chasm-forest", "https://www.serebii.net/pokearth/maps/unova/51-innercave.png")
                .Add("generation-v", "unova", "giant-chasm-forest-cave", "https://www.serebii.net/pokearth/maps/unova/51-deepestcave.png")
                .Add("generation-v", "unova", "liberty-garden", "https://www.serebii.net/pokearth/maps/unova/60.png")
                ' p2-laboratory takes file 20, between nuvema-town's 19 and accumula-town's 21.
                .Add("generation-v", "unova", "p2-laboratory", "https://www.serebii.net/pokearth/maps/unova/20.png")
                .Add("generation-v", "unova", "skyarrow-bridge", "https://www.serebii.net/pokearth/maps/unova/27.png")
                .Add("generation-v", "unova", "driftveil-drawbridge", "https://www.serebii.net/pokearth/maps/unova/32.png")
                .Add("generation-v", "unova", "tubeline-bridge", "https://www.serebii.net/pokearth/maps/unova/44.png")
                .Add("generation-v", "unova", "village-bridge", "https://www.serebii.net/pokearth/maps/unova/50.png")
                .Add("generation-v", "unova", "marvelous-bridge", "https://www.serebii.net/pokearth/maps/unova/57.png")
                .Add("generation-v", "unova", "entralink", "https://www.serebii.net/pokearth/maps/unova/59.png")
                .Add("generation-v", "unova", "abundant-shrine", "https://www.serebii.net/pokearth/maps/unova/54.png")
                .Add("generation-v", "unova", "undella-bay", "https://www.serebii.net/pokearth/maps/unova/53.png")
                .Add("generation-v", "unova", "lostlorn-forest", "https://www.serebii.net/pokearth/maps/unova/58.png")
                ' From trial-chamber through route-gate, thirteen keys in a row store empty URLs.
                .Add("generation-v", "unova", "trial-chamber", "") '',isn't canon but does exist
                .Add("generation-v", "unova", "guidance-chamber", "") '',isn't canon but does exist
                .Add("generation-v", "unova", "entree-forest", "") '',isn't canon but does exist
                .Add("generation-v", "unova", "accumula-gate", "") '',isn't canon but does exist
                .Add("generation-v", "unova", "undella-gate", "") '',isn't canon but does exist
                .Add("generation-v", "unova", "nacrene-gate", "") '',isn't canon but does exist
                .Add("generation-v", "unova", "castelia-gate", "") '',isn't canon but does exist
                .Add("generation-v", "unova", "nimbasa-gate", "") '',isn't canon but does exist
                .Add("generation-v", "unova", "opelucid-gate", "") '',isn't canon but does exist
                .Add("generation-v", "unova", "black-gate", "") '',isn't canon but does exist
                .Add("generation-v", "unova", "white-gate", "") '',isn't canon but does exist
                .Add("generation-v", "unova", "bridge-gate", "") '',isn't canon but does exist
                .Add("generation-v", "unova", "route-gate", "") '',isn't canon but does exist
                .Add("generation-v", "unova", "abyssal-ruins", "https://www.serebii.net/pokearth/maps/unova/61.png")
                ' aspertia-city and the entries after it continue in the same generation-v unova
                ' bucket; no separate generation key is used for them.
                .Add("generation-v", "unova", "aspertia-city", "https://www.serebii.net/pokearth/maps/unova/72.png")
                .Add("generation-v", "unova", "virbank-city", "https://www.serebii.net/pokearth/maps/unova/76.png")
                .Add("generation-v", "unova", "humilau-city", "https://www.serebii.net/pokearth/maps/unova/90.png")
                .Add("generation-v", "unova", "pokestar-studios", "https://www.serebii.net/pokearth/maps/unova/77.png")
                .Add("generation-v", "unova", "join-avenue", "https://www.serebii.net/pokearth/maps/unova/82.png")
                .Add("generation-v", "unova", "floccesy-town", "https://www.serebii.net/pokearth/maps/unova/73.png")
                .Add("generation-v", "unova", "lentimas-town", "https://www.serebii.net/pokearth/maps/unova/85.png")
                ' Routes 19 to 23 use files 67 to 71, so here the file number is the route number
                ' plus 48, unlike routes 1 to 18.
                .Add("generation-v", "unova", "unova-route-19", "https://www.serebii.net/pokearth/maps/unova/67.png")
                .Add("generation-v", "unova", "unova-route-20", "https://www.serebii.net/pokearth/maps/unova/68.png")
                .Add("generation-v", "unova", "unova-route-21", "https://www.serebii.net/pokearth/maps/unova/69.png")
                .Add("generation-v", "unova", "unova-route-22", "https://www.serebii.net/pokearth/maps/unova/70.png")
                .Add("generation-v", "unova", "unova-route-23", "https://www.serebii.net/pokearth/maps/unova/71.png")
                ' castelia-sewers has a file, but the two sub-keys after it are empty.
                .Add("generation-v", "unova", "castelia-sewers", "https://www.serebii.net/pokearth/maps/unova/79.png")
                .Add("generation-v", "unova", "castelia-sewers-area", "") '',isn canon but it doesn't exist in the game
                .Add("generation-v", "unova", "castelia-sewers-unknown-area-38", "") '',isn canon but it doesn't exist in the game
                .Add("generation-v", "unova", "floccesy-ranch", "https://www.serebii.net/pokearth/maps/unova/74.png")
                .Add("generation-v", "unova", "virbank-complex", "https://www.serebii.net/pokearth/maps/unova/78.png")
                .Add("generation-v", "unova", "virbank-complex-outer", "https://www.serebii.net/pokearth/maps/unova/78-outside.png")
                .Add("generation-v", "unova", "virbank-complex-inner", "https://www.serebii.net/pokearth/maps/unova/78-inside.png")
                ' reversal-mountain has a file, and the thirteen unknown-area keys 48 to 60 after
                ' it are all empty.
                .Add("generation-v", "unova", "reversal-mountain", "https://www.serebii.net/pokearth/maps/unova/86.png")
                .Add("generation-v", "unova", "reversal-mountain-unknown-area-48", "") '',fit canon but it doesn't exist in the game
                .Add("generation-v", "unova", "reversal-mountain-unknown-area-49", "") '',fit canon but it doesn't exist in the game
                .Add("generation-v", "unova", "reversal-mountain-unknown-area-50", "") '',fit canon but it doesn't exist in the game
                .Add("generation-v", "unova", "reversal-mountain-unknown-area-51", "") '',fit canon but it doesn't exist in the game
                .Add("generation-v", "unova", "reversal-mountain-unknown-area-52", "") '',fit canon but it doesn't exist in the game
                .Add("generation-v", "unova", "reversal-mountain-unknown-area-53", "") '',fit canon but it doesn't exist in the game
                .Add("generation-v", "unova", "reversal-mountain-unknown-area-54", "") '',fit canon but it doesn't exist in the game
                .Add("generation-v", "unova", "reversal-mountain-unknown-area-55", "") '',fit canon but it doesn't exist in the game
                .Add("generation-v", "unova", "reversal-mountain-unknown-area-56", "") '',fit canon but it doesn't exist in the game
                .Add("generation-v", "unova", "reversal-mountain-unknown-area-57", "") '',fit canon but it doesn't exist in the game
                .Add("generation-v", "unova", "reversal-mountain-unknown-area-58", "") '',fit canon but it doesn't exist in the game
                .Add("generation-v", "unova", "reversal-mountain-unknown-area-59", "") '',fit canon but it doesn't exist in the game
                .Add("generation-v", "unova", "reversal-mountain-unknown-area-60", "") '',fit canon but it doesn't exist in the game
                ' strange-house has the bare key plus 1f and b1f.
                .Add("generation-v", "unova", "strange-house", "https://www.serebii.net/pokearth/maps/unova/87.png")
                .Add("generation-v", "unova", "strange-house-1f", "https://www.serebii.net/pokearth/maps/unova/87-1f.png")
                .Add("generation-v", "unova", "strange-house-b1f", "https://www.serebii.net/pokearth/maps/unova/87-b1f.png")
                ' unova-victory-road-2 is a separate key from unova-victory-road, with its own
                ' file; the -2 suffix is key text, not a floor or a generation.
                .Add("generation-v", "unova", "unova-victory-road-2", "https://www.serebii.net/pokearth/maps/unova/92.png") '',fit canon but it doesn't exist in the game
                .Add("generation-v", "unova", "plasma-frigate", "https://www.serebii.net/pokearth/maps/unova/91.png") '',fit canon but it doesn't exist in the game
                ' relic-passage's three sub-keys map to files room1 to room3 in the order listed.
                .Add("generation-v", "unova", "relic-passage", "https://www.serebii.net/pokearth/maps/unova/80.png")
                .Add("generation-v", "unova", "relic-passage-castelia-sewers-entrance", "https://www.serebii.net/pokearth/maps/unova/80-room1.png")
                .Add("generation-v", "unova", "relic-passage-relic-castle-entrance", "https://www.serebii.net/pokearth/maps/unova/80-room2.png")
                .Add("generation-v", "unova", "relic-passage-pwt-entrance", "https://www.serebii.net/pokearth/maps/unova/80-room3.png")
                .Add("generation-v", "unova", "clay-tunnel", "https://www.serebii.net/pokearth/maps/unova/83.png")
                .Add("generation-v", "unova", "white-treehollow", "") '',isn canon but it doesn't exist in the game
                .Add("generation-v", "unova", "black-tower", "") '',isn canon but it doesn't exist in the game
                .Add("generation-v", "unova", "seaside-cave", "https://www.serebii.net/pokearth/maps/unova/89.png")
                .Add("generation-v", "unova", "seaside-cave-1f", "https://www.serebii.net/pokearth/maps/unova/89-1f.png")
                .Add("generation-v", "unova", "seaside-cave-b1f", "https://www.serebii.net/pokearth/maps/unova/89-b1f.png")
                .Add("generation-v", "unova", "cave-of-being", "https://www.serebii.net/pokearth/maps/unova/75.png")
                .Add("generation-v", "unova", "hidden-grotto", "")
                .Add("generation-v", "unova", "marine-tube", "https://www.serebii.net/pokearth/maps/unova/88.png") '',fit canon but it doesn't exist in the game
                .Add("generation-v", "unova", "virbank-gate", "") '',isn't canon but does exist
                .Add("generation-v", "unova", "aspertia-gate", "") '',isn't canon but does exist
                .Add("generation-v", "unova", "nature-sanctuary", "https://www.serebii.net/pokearth/maps/unova/94.png") '',fit canon but it doesn't exist in the game
                ' medal-secretariat stores an empty URL, as do the three room keys after
                ' underground-ruins.
                .Add("generation-v", "unova", "medal-secretariat", "") '',isn't canon but does exist
                .Add("generation-v", "unova", "underground-ruins", "https://www.serebii.net/pokearth/maps/unova/84.png") '',fit canon but it doesn't exist in the game
                .Add("generation-v", "unova", "rocky-mountain-room", "") '',isn't canon but does exist
                .Add("generation-v", "unova", "glacier-room", "") '',isn't canon but does exist
                .Add("generation-v", "unova", "iron-room", "") '',isn't canon but does exist
                ' This is the last Unova entry.
                .Add("generation-v", "unova", "pledge-grove", "https://www.serebii.net/pokearth/maps/unova/93.png") '',fit canon but it doesn't exist in the game
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                '                              kalos                           -
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .Add("generation-vi", "kalos", "https://www.serebii.net/pokearth/kalos.png")
                ' Kalos entries mostly alternate a town or route that has a .jpg with a named way
                ' or road stored as "". Both kinds are real keys, and lookups of either succeed.
                .Add("generation-vi", "kalos", "vaniville-town", "https://www.serebii.net/pokearth/maps/kalos/23.jpg")
                .Add("generation-vi", "kalos", "kalos-route-1", "https://www.serebii.net/pokearth/maps/kalos/1.jpg")
                .Add("generation-vi", "kalos", "vaniville-pathway", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "aquacorde-town", "https://www.serebii.net/pokearth/maps/kalos/24.jpg")
                .Add("generation-vi", "kalos", "kalos-route-2", "https://www.serebii.net/pokearth/maps/kalos/2.jpg")
                .Add("generation-vi", "kalos", "avance-trail", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "santalune-forest", "https://www.serebii.net/pokearth/maps/kalos/25.jpg")
                .Add("generation-vi", "kalos", "kalos-route-3", "https://www.serebii.net/pokearth/maps/kalos/3.jpg")
                .Add("generation-vi", "kalos", "ouvert-way", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "santalune-city", "https://www.serebii.net/pokearth/maps/kalos/26.jpg")
                .Add("generation-vi", "kalos", "kalos-route-4", "https://www.serebii.net/pokearth/maps/kalos/4.jpg")
                .Add("generation-vi", "kalos", "parterre-way", "") '',is canon but isn't in the game
                ' lumiose-city has a file, while prism-tower after it is empty.
                .Add("generation-vi", "kalos", "lumiose-city", "https://www.serebii.net/pokearth/maps/kalos/27.jpg")
                .Add("generation-vi", "kalos", "prism-tower", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "lysandre-labs", "https://www.serebii.net/pokearth/maps/kalos/61.jpg") '',is canon but can't access in the game
                .Add("generation-vi", "kalos", "kalos-route-5", "https://www.serebii.net/pokearth/maps/kalos/5.jpg")
                .Add("generation-vi", "kalos", "versant-road", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "camphrier-town", "https://www.serebii.net/pokearth/maps/kalos/28.jpg")
                .Add("generation-vi", "kalos", "shabboneau-castle", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "kalos-route-6", "https://www.serebii.net/pokearth/maps/kalos/6.jpg")
                .Add("generation-vi", "kalos", "palais-lane", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "parfum-palace", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "kalos-route-7", "https://www.serebii.net/pokearth/maps/kalos/7.jpg")
                ' This key contains a non-ASCII letter, and ordinal comparison matches code units
                ' exactly. Riviere-walk without the accent, or the same word written with a
                ' separate combining accent, does not find it.
                .Add("generation-vi", "kalos", "rivière-walk", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "cyllage-city", "https://www.serebii.net/pokearth/maps/kalos/31.jpg")
                .Add("generation-vi", "kalos", "kalos-route-8", "https://www.serebii.net/pokearth/maps/kalos/8.jpg")
                .Add("generation-vi", "kalos", "muraille-coast", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "ambrette-town", "https://www.serebii.net/pokearth/maps/kalos/32.jpg")
                .Add("generation-vi", "kalos", "kalos-route-9", "https://www.serebii.net/pokearth/maps/kalos/9.jpg")
                .Add("generation-vi", "kalos", "spikes-passage", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "battle-chateau", "https://www.serebii.net/pokearth/maps/kalos/58.jpg") '',is canon but can't access in the game
                .Add("generation-vi", "kalos", "kalos-route-10", "https://www.serebii.net/pokearth/maps/kalos/10.jpg")
                .Add("generation-vi", "kalos", "menhir-trail", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "geosenge-town", "https://www.serebii.net/pokearth/maps/kalos/34.jpg")
                .Add("generation-vi", "kalos", "kalos-route-11", "https://www.serebii.net/pokearth/maps/kalos/11.jpg")
                .Add("generation-vi", "kalos", "miroir-way", "") '',is canon but isn't in the game
                ' reflection-cave has four unknown-area keys, 305 to 308, mapped to the 1f, b1f,
                ' b2f and b3f files; the numbers in the keys are plain text.
                .Add("generation-vi", "kalos", "reflection-cave", "https://www.serebii.net/pokearth/maps/kalos/35.jpg")
                .Add("generation-vi", "kalos", "reflection-cave-unknown-area-305", "https://www.serebii.net/pokearth/maps/kalos/35-1f.jpg")
                .Add("generation-vi", "kalos", "reflection-cave-unknown-area-306", "https://www.serebii.net/pokearth/maps/kalos/35-b1f.jpg")
                .Add("generation-vi", "kalos", "reflection-cave-unknown-area-307", "https://www.serebii.net/pokearth/maps/kalos/35-b2f.jpg")
                .Add("generation-vi", "kalos", "reflection-cave-unknown-area-308", "https://www.serebii.net/pokearth/maps/kalos/35-b3f.jpg")
                .Add("generation-vi", "kalos", "shalour-city", "https://www.serebii.net/pokearth/maps/kalos/36.jpg")
                .Add("generation-vi", "kalos", "tower-of-mastery", "https://www.serebii.net/pokearth/maps/kalos/60.jpg") '',is canon but can't access in the game
                .Add("generation-vi", "kalos", "kalos-route-12", "https://www.serebii.net/pokearth/maps/kalos/12.jpg")
                .Add("generation-vi", "kalos", "fourrage-road", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "coumarine-city", "https://www.serebii.net/pokearth/maps/kalos/37.jpg")
                .Add("generation-vi", "kalos", "kalos-route-13", "https://www.serebii.net/pokearth/maps/kalos/13.jpg")
                .Add("generation-vi", "kalos", "lumiose-badlands", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "kalos-route-14", "https://www.serebii.net/pokearth/maps/kalos/14.jpg")
                .Add("generation-vi", "kalos", "laverre-nature-trail", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "laverre-city", "https://www.serebii.net/pokearth/maps/kalos/40.jpg")
                .Add("generation-vi", "kalos", "poke-ball-factory", "https://www.serebii.net/pokearth/maps/kalos/41.jpg")
                .Add("generation-vi", "kalos", "kalos-route-15", "https://www.serebii.net/pokearth/maps/kalos/15.jpg")
                .Add("generation-vi", "kalos", "brun-way", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "dendemille-town", "https://www.serebii.net/pokearth/maps/kalos/43.jpg")
                .Add("generation-vi", "kalos", "kalos-route-16", "https://www.serebii.net/pokearth/maps/kalos/16.jpg")
                .Add("generation-vi", "kalos", "melancolie-path", "") '',is canon but isn't in the game
                ' frost-cavern has five unknown-area keys, 313 to 317: 313 maps to the outside
                ' file and 317 to a second 1f room.
                .Add("generation-vi", "kalos", "frost-cavern", "https://www.serebii.net/pokearth/maps/kalos/44.jpg") '',is canon but can't access in the game
                .Add("generation-vi", "kalos", "frost-cavern-unknown-area-313", "https://www.serebii.net/pokearth/maps/kalos/44-outside.jpg") '',is canon but can't access in the game
                .Add("generation-vi", "kalos", "frost-cavern-unknown-area-314", "https://www.serebii.net/pokearth/maps/kalos/44-1f.jpg") '',is canon but can't access in the game
                .Add("generation-vi", "kalos", "frost-cavern-unknown-area-315", "https://www.serebii.net/pokearth/maps/kalos/44-2f.jpg") '',is canon but can't access in the game
                .Add("generation-vi", "kalos", "frost-cavern-unknown-area-316", "https://www.serebii.net/pokearth/maps/kalos/44-3f.jpg") '',is canon but can't access in the game
                .Add("generation-vi", "kalos", "frost-cavern-unknown-area-317", "https://www.serebii.net/pokearth/maps/kalos/44-1froom2.jpg") '',is canon but can't access in the game
                .Add("generation-vi", "kalos", "kalos-route-17", "https://www.serebii.net/pokearth/maps/kalos/17.jpg")
                .Add("generation-vi", "kalos", "mamoswine-road", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "anistar-city", "https://www.serebii.net/pokearth/maps/kalos/45.jpg")
                .Add("generation-vi", "kalos", "kalos-route-18", "https://www.serebii.net/pokearth/maps/kalos/18.jpg")
                .Add("generation-vi", "kalos", "vallee-etroite-way", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "couriway-town", "https://www.serebii.net/pokearth/maps/kalos/46.jpg")
                .Add("generation-vi", "kalos", "kalos-route-19", "https://www.serebii.net/pokearth/maps/kalos/19.jpg")
                .Add("generation-vi", "kalos", "grande-vallee-way", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "snowbelle-city", "https://www.serebii.net/pokearth/maps/kalos/48.jpg")
                .Add("generation-vi", "kalos", "kalos-route-20", "https://www.serebii.net/pokearth/maps/kalos/20.jpg")
                .Add("generation-vi", "kalos", "winding-woods", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "pokemon-village", "https://www.serebii.net/pokearth/maps/kalos/49.jpg")
                .Add("generation-vi", "kalos", "kalos-route-21", "https://www.serebii.net/pokearth/maps/kalos/21.jpg")
                ' This is another key with an accented letter, and it matches only by exact code
                ' units.
                .Add("generation-vi", "kalos", "dernière-way", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "kalos-route-22", "https://www.serebii.net/pokearth/maps/kalos/22.jpg")
                .Add("generation-vi", "kalos", "detourner-way", "") '',is canon but isn't in the game
                ' kalos-victory-road's unknown-area keys are 322, 324, 326, 327 and 328. 323 and
                ' 325 are absent, so those lookups miss.
                .Add("generation-vi", "kalos", "kalos-victory-road", "https://www.serebii.net/pokearth/maps/kalos/50.jpg")
                .Add("generation-vi", "kalos", "kalos-victory-road-unknown-area-322", "https://www.serebii.net/pokearth/maps/kalos/50-room1.jpg")
                .Add("generation-vi", "kalos", "kalos-victory-road-unknown-area-324", "https://www.serebii.net/pokearth/maps/kalos/50-room2.jpg")
                .Add("generation-vi", "kalos", "kalos-victory-road-unknown-area-326", "https://www.serebii.net/pokearth/maps/kalos/50-room3.jpg")
                .Add("generation-vi", "kalos", "kalos-victory-road-unknown-area-327", "https://www.serebii.net/pokearth/maps/kalos/50-room4.jpg")
                .Add("generation-vi", "kalos", "kalos-victory-road-unknown-area-328", "https://www.serebii.net/pokearth/maps/kalos/50-outside.jpg")
                .Add("generation-vi", "kalos", "kalos-pokemon-league", "https://www.serebii.net/pokearth/maps/kalos/52.jpg")
                .Add("generation-vi", "kalos", "kiloude-city", "https://www.serebii.net/pokearth/maps/kalos/53.jpg")
                .Add("generation-vi", "kalos", "battle-maison", "https://www.serebii.net/pokearth/maps/kalos/59.jpg") '',is canon but can't access in the game
                .Add("generation-vi", "kalos", "azure-bay", "https://www.serebii.net/pokearth/maps/kalos/56.jpg") '',is canon but can't access in the game
                ' Nine gate keys in a row, from dendemille-gate to snowbelle-gate, all store empty
                ' URLs.
                .Add("generation-vi", "kalos", "dendemille-gate", "") '',isn't canon but does exist
                .Add("generation-vi", "kalos", "couriway-gate", "") '',isn't canon but does exist
                .Add("generation-vi", "kalos", "ambrette-gate", "") '',isn't canon but does exist
                .Add("generation-vi", "kalos", "lumiose-gate", "") '',isn't canon but does exist
                .Add("generation-vi", "kalos", "shalour-gate", "") '',isn't canon but does exist
                .Add("generation-vi", "kalos", "coumarine-gate", "") '',isn't canon but does exist
                .Add("generation-vi", "kalos", "laverre-gate", "") '',isn't canon but does exist
                .Add("generation-vi", "kalos", "anistar-gate", "") '',isn't canon but does exist
                .Add("generation-vi", "kalos", "snowbelle-gate", "") '',isn't canon but does exist
                ' glittering-cave has two unknown-area keys, 303 and 304, each with its own file.
                .Add("generation-vi", "kalos", "glittering-cave", "https://www.serebii.net/pokearth/maps/kalos/33.jpg")
                .Add("generation-vi", "kalos", "glittering-cave-unknown-area-303", "https://www.serebii.net/pokearth/maps/kalos/33-3darea.jpg") '',is canon 3d version of glittering-cave-1f
                .Add("generation-vi", "kalos", "glittering-cave-unknown-area-304", "https://www.serebii.net/pokearth/maps/kalos/33-1f.jpg") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "connecting-cave", "https://www.serebii.net/pokearth/maps/kalos/30.jpg")
                .Add("generation-vi", "kalos", "zubat-roost", "") '',is canon but has no admittance
                .Add("generation-vi", "kalos", "kalos-power-plant", "") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "team-flare-secret-hq", "https://www.serebii.net/pokearth/maps/kalos/54.jpg") '',is canon but can't access in the game
                ' terminus-cave's unknown areas are 343, 344, 345, 347 and 348; 346 has no key.
                .Add("generation-vi", "kalos", "terminus-cave", "https://www.serebii.net/pokearth/maps/kalos/47.jpg") '',is canon but with no interior
                .Add("generation-vi", "kalos", "terminus-cave-unknown-area-343", "https://www.serebii.net/pokearth/maps/kalos/47-1f.jpg") '',is canon but with no interior
                .Add("generation-vi", "kalos", "terminus-cave-unknown-area-344", "https://www.serebii.net/pokearth/maps/kalos/47-b1f.jpg") '',is canon but with no interior
                .Add("generation-vi", "kalos", "terminus-cave-unknown-area-345", "https://www.serebii.net/pokearth/maps/kalos/47-2fleft.jpg") '',is canon but with no interior
                .Add("generation-vi", "kalos", "terminus-cave-unknown-area-347", "https://www.serebii.net/pokearth/maps/kalos/47-b2f.jpg") '',is canon but with no interior
                .Add("generation-vi", "kalos", "terminus-cave-unknown-area-348", "https://www.serebii.net/pokearth/maps/kalos/47-b3f.jpg") '',is canon but with no interior
                .Add("generation-vi", "kalos", "lost-hotel", "https://www.serebii.net/pokearth/maps/kalos/42.jpg") '',is canon but with no way to enter
                .Add("generation-vi", "kalos", "chamber-of-emptiness", "https://www.serebii.net/pokearth/maps/kalos/51.jpg") '',is canon but isn't in the game
                .Add("generation-vi", "kalos", "sea-sprites-den", "https://www.serebii.net/pokearth/maps/kalos/38.jpg") '',is canon but isn't in the game
                ' From friend-safari to unknown-dungeon, eleven keys in a row store empty URLs.
                .Add("generation-vi", "kalos", "friend-safari", "") '',isn't canon but does exist
                .Add("generation-vi", "kalos", "blazing-chamber", "") '',isn't canon but does exist
                .Add("generation-vi", "kalos", "flood-chamber", "") '',isn't canon but does exist
                .Add("generation-vi", "kalos", "ironworks-chamber", "") '',isn't canon but does exist
                .Add("generation-vi", "kalos", "dragonmark-chamber", "") '',isn't canon but does exist
                .Add("generation-vi", "kalos", "radiant-chamber", "") '',isn't canon but does exist
                .Add("generation-vi", "kalos", "pokemon-league-gate", "") '',isn't canon but does exist
                .Add("generation-vi", "kalos", "lumiose-station", "") '',isn't canon but does exist
                .Add("generation-vi", "kalos", "kiloude-station", "") '',isn't canon but does exist
                .Add("generation-vi", "kalos", "ambrette-aquarium", "") '',isn't canon but does exist
                .Add("generation-vi", "kalos", "unknown-dungeon", "") '',with no official name
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                '                              alola                           -
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .Add("generation-vii", "alola", "https://www.serebii.net/pokearth/alola.png")
                ' The key spells hauoli without the apostrophe that the file name has. The URL is
                ' stored unescaped, so the apostrophe reaches callers as a literal character.
                .Add("generation-vii", "alola", "alola-route-1-hauoli-outskirts", "https://www.serebii.net/pokearth/maps/alola/1-hau'olioutskirts.jpg") '',is canon but isn't in the game
                ' Routes are added out of order (1, 3, 2, and later 12 after 17), which does not
                ' matter for a keyed dictionary. alola-route-4 and alola-route-5 are never added,
                ' so those lookups miss.
                .Add("generation-vii", "alola", "alola-route-1", "https://www.serebii.net/pokearth/maps/alola/1.jpg")
                .Add("generation-vii", "alola", "alola-route-3", "https://www.serebii.net/pokearth/maps/alola/3.jpg")
                .Add("generation-vii", "alola", "alola-route-2", "https://www.serebii.net/pokearth/maps/alola/2.jpg")
                .Add("generation-vii", "alola", "kalae-bay", "https://www.serebii.net/pokearth/maps/alola/38.jpg")
                .Add("generation-vii", "alola", "melemele-sea", "https://www.serebii.net/pokearth/maps/alola/46.jpg")
                ' hauoli-city is split into three keys (beachfront, shopping-district, marina) and
                ' has no bare key.
                .Add("generation-vii", "alola", "hauoli-city-beachfront", "https://www.serebii.net/pokearth/maps/alola/34-beachfront.jpg")
                .Add("generation-vii", "alola", "hauoli-city-shopping-district", "https://www.serebii.net/pokearth/maps/alola/34-shoppingdistrict.jpg")
                .Add("generation-vii", "alola", "hauoli-city-marina", "https://www.serebii.net/pokearth/maps/alola/34-marina.jpg")
                .Add("generation-vii", "alola", "iki-town", "https://www.serebii.net/pokearth/maps/alola/37.jpg")
                .Add("generation-vii", "alola", "mahalo-trail", "https://www.serebii.net/pokearth/maps/alola/42.jpg")
                .Add("generation-vii", "alola", "mahalo-trail-plank-bridge", "https://www.serebii.net/pokearth/maps/alola/42-plankbridge.jpg")
                .Add("generation-vii", "alola", "ruins-of-conflict", "https://www.serebii.net/pokearth/maps/alola/64.jpg")
                .Add("generation-vii", "alola", "ten-carat-hill", "https://www.serebii.net/pokearth/maps/alola/72.jpg")
                .Add("generation-vii", "alola", "ten-carat-hill-farthest-hollow", "https://www.serebii.net/pokearth/maps/alola/72-farthesthollow.jpg")
                .Add("generation-vii", "alola", "hauoli-cemetery", "https://www.serebii.net/pokearth/maps/alola/33.jpg") '',is canon but can't access in the game
                .Add("generation-vii", "alola", "melemele-meadow", "https://www.serebii.net/pokearth/maps/alola/45.jpg")
                .Add("generation-vii", "alola", "seaward-cave", "https://www.serebii.net/pokearth/maps/alola/68.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "berry-fields", "https://www.serebii.net/pokearth/maps/alola/25.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "verdant-cavern-trial-site", "https://www.serebii.net/pokearth/maps/alola/76-trialsite.jpg")
                ' The totems-den keys drop the apostrophe found in their file names.
                .Add("generation-vii", "alola", "verdant-cavern-totems-den", "https://www.serebii.net/pokearth/maps/alola/76-totem'sden.jpg") '',is canon but can't access in the game
                .Add("generation-vii", "alola", "alola-route-6", "https://www.serebii.net/pokearth/maps/alola/6.jpg")
                .Add("generation-vii", "alola", "alola-route-7", "https://www.serebii.net/pokearth/maps/alola/7.jpg")
                .Add("generation-vii", "alola", "alola-route-8", "https://www.serebii.net/pokearth/maps/alola/8.jpg")
                .Add("generation-vii", "alola", "alola-route-9", "https://www.serebii.net/pokearth/maps/alola/9.jpg")
                .Add("generation-vii", "alola", "hano-grand-resort", "https://www.serebii.net/pokearth/maps/alola/32.jpg") '',is canon but can't access in the game
                .Add("generation-vii", "alola", "hano-beach", "https://www.serebii.net/pokearth/maps/alola/31.jpg") '',is canon but isn't in the game
                ' akala-meadow is stored with an empty URL.
                .Add("generation-vii", "alola", "akala-meadow", "")
                .Add("generation-vii", "alola", "paniola-town", "https://www.serebii.net/pokearth/maps/alola/51.jpg")
                .Add("generation-vii", "alola", "heahea-city", "https://www.serebii.net/pokearth/maps/alola/35.jpg")
                .Add("generation-vii", "alola", "konikoni-city", "https://www.serebii.net/pokearth/maps/alola/39.jpg")
                .Add("generation-vii", "alola", "royal-avenue", "https://www.serebii.net/pokearth/maps/alola/62.jpg")
                .Add("generation-vii", "alola", "memorial-hill", "https://www.serebii.net/pokearth/maps/alola/47.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "paniola-ranch", "https://www.serebii.net/pokearth/maps/alola/50.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "wela-volcano-park", "https://www.serebii.net/pokearth/maps/alola/77.jpg")
                .Add("generation-vii", "alola", "wela-volcano-park-totems-den", "https://www.serebii.net/pokearth/maps/alola/77-totem'sden.jpg") '',is canon but can't access in the game
                .Add("generation-vii", "alola", "brooklet-hill", "https://www.serebii.net/pokearth/maps/alola/27.jpg")
                .Add("generation-vii", "alola", "brooklet-hill-totems-den", "https://www.serebii.net/pokearth/maps/alola/27-totem'sden.jpg") '',is canon but can't access in the game
                .Add("generation-vii", "alola", "lush-jungle", "https://www.serebii.net/pokearth/maps/alola/41.jpg")
                .Add("generation-vii", "alola", "ruins-of-life", "https://www.serebii.net/pokearth/maps/alola/65.jpg")
                .Add("generation-vii", "alola", "akala-outskirts", "https://www.serebii.net/pokearth/maps/alola/20.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "digletts-tunnel", "https://www.serebii.net/pokearth/maps/alola/28.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "battle-royal-dome", "") '',isn't canon but does exist
                .Add("generation-vii", "alola", "alola-route-10", "https://www.serebii.net/pokearth/maps/alola/10.jpg")
                .Add("generation-vii", "alola", "alola-route-11", "https://www.serebii.net/pokearth/maps/alola/11.jpg")
                .Add("generation-vii", "alola", "secluded-shore", "https://www.serebii.net/pokearth/maps/alola/69.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "alola-route-13", "https://www.serebii.net/pokearth/maps/alola/13.jpg")
                .Add("generation-vii", "alola", "tapu-village", "https://www.serebii.net/pokearth/maps/alola/71.jpg")
                .Add("generation-vii", "alola", "alola-route-15", "https://www.serebii.net/pokearth/maps/alola/15.jpg")
                .Add("generation-vii", "alola", "alola-route-16", "https://www.serebii.net/pokearth/maps/alola/16.jpg")
                .Add("generation-vii", "alola", "alola-route-17", "https://www.serebii.net/pokearth/maps/alola/17.jpg")
                .Add("generation-vii", "alola", "alola-route-12", "https://www.serebii.net/pokearth/maps/alola/12.jpg")
                .Add("generation-vii", "alola", "haina-desert", "https://www.serebii.net/pokearth/maps/alola/30.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "alola-route-14", "https://www.serebii.net/pokearth/maps/alola/14.jpg")
                .Add("generation-vii", "alola", "ulaula-meadow", "https://www.serebii.net/pokearth/maps/alola/73.jpg")
                .Add("generation-vii", "alola", "po-town", "https://www.serebii.net/pokearth/maps/alola/52.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "malie-city", "https://www.serebii.net/pokearth/maps/alola/43.jpg")
                .Add("generation-vii", "alola", "malie-garden", "https://www.serebii.net/pokearth/maps/alola/44.jpg")
                .Add("generation-vii", "alola", "mount-hokulani", "https://www.serebii.net/pokearth/maps/alola/48.jpg")
                .Add("generation-vii", "alola", "blush-mountain", "https://www.serebii.net/pokearth/maps/alola/26.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "ruins-of-abundance", "https://www.serebii.net/pokearth/maps/alola/63.jpg")
                ' lake-of-the-sunne and lake-of-the-moone, like the two altar keys, are separate
                ' entries with different files.
                .Add("generation-vii", "alola", "lake-of-the-sunne", "https://www.serebii.net/pokearth/maps/alola/79.jpg")
                .Add("generation-vii", "alola", "lake-of-the-moone", "https://www.serebii.net/pokearth/maps/alola/40.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "mount-lanakila", "https://www.serebii.net/pokearth/maps/alola/49.jpg")
                .Add("generation-vii", "alola", "shady-house", "https://www.serebii.net/pokearth/maps/alola/70.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "thrifty-megamart-abandoned-site", "https://www.serebii.net/pokearth/maps/alola/78.jpg")
                .Add("generation-vii", "alola", "hokulani-observatory", "https://www.serebii.net/pokearth/maps/alola/36.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "alola-pokemon-league", "https://www.serebii.net/pokearth/maps/alola/53.jpg") '',is canon but can't access in the game
                .Add("generation-vii", "alola", "poni-meadow", "https://www.serebii.net/pokearth/maps/alola/58.jpg")
                .Add("generation-vii", "alola", "poni-wilds", "https://www.serebii.net/pokearth/maps/alola/60.jpg")
                .Add("generation-vii", "alola", "ancient-poni-path", "https://www.serebii.net/pokearth/maps/alola/23.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "poni-breaker-coast", "https://www.serebii.net/pokearth/maps/alola/54.jpg")
                .Add("generation-vii", "alola", "poni-grove", "https://www.serebii.net/pokearth/maps/alola/57.jpg")
                .Add("generation-vii", "alola", "poni-plains", "https://www.serebii.net/pokearth/maps/alola/59.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "poni-coast", "https://www.serebii.net/pokearth/maps/alola/55.jpg")
                .Add("generation-vii", "alola", "poni-gauntlet", "https://www.serebii.net/pokearth/maps/alola/56.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "seafolk-village", "https://www.serebii.net/pokearth/maps/alola/67.jpg")
                .Add("generation-vii", "alola", "vast-poni-canyon", "https://www.serebii.net/pokearth/maps/alola/75.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "altar-of-the-sunne", "https://www.serebii.net/pokearth/maps/alola/22.jpg")
                .Add("generation-vii", "alola", "altar-of-the-moone", "https://www.serebii.net/pokearth/maps/alola/21.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "ruins-of-hope", "https://www.serebii.net/pokearth/maps/alola/66.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "resolution-cave", "https://www.serebii.net/pokearth/maps/alola/61.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "exeggutor-island", "https://www.serebii.net/pokearth/maps/alola/29.jpg") '',is canon but isn't in the game
                .Add("generation-vii", "alola", "battle-tree", "https://www.serebii.net/pokearth/maps/alola/24.jpg")
                .Add("generation-vii", "alola", "aether-paradise", "https://www.serebii.net/pokearth/maps/alola/19.jpg") '',is canon but isn't in the game
                ' ultra-space is a single key with one file.
                .Add("generation-vii", "alola", "ultra-space", "https://www.serebii.net/pokearth/maps/alola/74.jpg")
                ' This is the last Alola entry. The remaining calls add only the galar, hisui and
                ' paldea region maps.
                .Add("generation-vii", "alola", "malie-city-outer-cape", "https://www.serebii.net/pokearth/maps/alola/43-outercape.jpg") '',isn't canon but does exist
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                '                              galar                           -
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .Add("generation-viii", "galar", "https://www.serebii.net/pokearth/galar.jpg")
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                '                              hisui                           -
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .Add("generation-viii", "hisui", "https://www.serebii.net/pokearth/hisui.jpg")
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                '                              paldea                           -
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .Add("generation-ix", "paldea", "https://archives.bulbagarden.net/media/upload/thumb/f/fd/Paldea_artwork.png/450px-Paldea_artwork.png")
            End With
        End Sub

        ''' <summary>
        ''' A three-level lookup table of URL strings: generation, then region, then location, with
        ''' "" as the location that holds the region's own map. Writes go only through the two Add
        ''' overloads and reads only through the two default indexers. The class has no removal or
        ''' enumeration member, so its key set only grows.
        ''' </summary>
        Public Class Sprites
            ''' <summary>
            ''' The outer key is the generation string, the middle key the region, and the inner key
            ''' the location or "". All three dictionaries use the default ordinal, case-sensitive
            ''' comparer, and Nothing is not accepted as a key at any level.
            ''' </summary>
            Private _images As New Dictionary(Of String, Dictionary(Of String, Dictionary(Of String, String)))
            ''' <summary>
            ''' Chains three dictionary indexers, so a missing generation, region or location raises
            ''' KeyNotFoundException at whichever level misses first; nothing is caught here. For
            ''' example, Images("generation-i","kanto","pallet-town") returns its URL, while the
            ''' same call with generation-ii fails at the location level, because that bucket holds
            ''' only routes 26 to 28 and the victory-road-2 keys.
            ''' </summary>
            Default Public ReadOnly Property Image(generation As String, region As String, location As String) As String
                Get
                    ' Passing "" as the location returns that generation's region map, e.g.
                    ' Images("generation-iv","johto",""). An entry stored with an empty URL comes
                    ' back as "", not as an error.
                    Return _images(generation)(region)(location)
                End Get
            End Property
            ''' <summary>
            ''' Creates each missing level before writing, so callers never have to register a
            ''' generation or region first. An existing location is overwritten rather than
            ''' rejected, so the last Add for a key wins. Protected Friend limits callers to this
            ''' assembly and to subclasses, so outside code has no member here that changes the
            ''' table.
            ''' </summary>
            Protected Friend Sub Add(generation As String, region As String, location As String, url As String)
                ' Levels are created top-down so that the next check can index into them. A
                ' Nothing generation makes ContainsKey throw ArgumentNullException before anything
                ' is written.
                If Not _images.ContainsKey(generation) Then
                    _images.Add(generation, New Dictionary(Of String, Dictionary(Of String, String)))
                End If
                ' The region dictionary belongs to its generation, so one region name under
                ' several generations gets separate inner dictionaries; hoenn, for example, ends
                ' up under generation-iii, generation-iv and generation-vi.
                If Not _images(generation).ContainsKey(region) Then
                    _images(generation).Add(region, New Dictionary(Of String, String))
                End If
                ' Both branches leave url stored at the key. The split avoids the
                ' ArgumentException that Dictionary.Add throws for an existing key.
                If Not _images(generation)(region).ContainsKey(location) Then
                    _images(generation)(region).Add(location, url)
                Else
                    _images(generation)(region)(location) = url
                End If
            End Sub
            ''' <summary>
            ''' This is the region-map form: it behaves like the four-argument overload with the
            ''' location fixed to "". Because every parameter is a String, the overload is chosen by
            ''' argument count alone, and a four-argument call with "" as the location, as the Johto
            ''' map uses, writes the same slot.
            ''' </summary>
            Protected Friend Sub Add(generation As String, region As String, url As String)
                ' Uses the same level-creation steps as the four-argument overload, so either
                ' overload may be the first to name a generation or region.
                If Not _images.ContainsKey(generation) Then
                    _images.Add(generation, New Dictionary(Of String, Dictionary(Of String, String)))
                End If
                If Not _images(generation).ContainsKey(region) Then
                    _images(generation).Add(region, New Dictionary(Of String, String))
                End If
                ' The empty string is the reserved location key, and both indexers read back what
                ' this stores when given "" as the location or area.
                If Not _images(generation)(region).ContainsKey("") Then
                    _images(generation)(region).Add("", url)
                Else
                    _images(generation)(region)("") = url
                End If
            End Sub
            ''' <summary>
            ''' Overloaded default property, told apart from the three-key one by parameter count.
            ''' It collects the URL for region and area from every generation that has both, so
            ''' absent keys never cause an exception. Example: ("sinnoh","") gives two items, from
            ''' generation-iv and generation-viii; ("kanto","kanto-route-26") gives only the
            ''' generation-ii URL; ("kanto","kanto-route-99") gives an empty list. Stored empty
            ''' strings are included as items.
            ''' </summary>
            Default Public ReadOnly Property Image(region As String, area As String) As List(Of String)
                Get
                    ' A new list is built on each call, so callers can modify the result without
                    ' affecting the table.
                    Dim lst As New List(Of String)
                    ' Iterates the outer dictionary directly, so item order follows its
                    ' enumeration order, which Dictionary does not document. A caller that needs a
                    ' specific generation's URL should use the three-key indexer instead.
                    For Each generation In _images
                        ' Both checks are needed: a generation can lack the region entirely
                        ' (generation-ii holds only kanto) or hold the region without this area.
                        If generation.Value.ContainsKey(region) Then
                            If generation.Value(region).ContainsKey(area) Then
                                ' Each generation adds at most one item, because a location key is
                                ' unique within its region dictionary. The list therefore holds at
                                ' most as many items as there are generations, which is nine in
                                ' this table.
                                lst.Add(generation.Value(region)(area))
                            End If
                        End If
                    Next
                    ' Returns an empty list rather than Nothing when no generation matched.
                    Return lst
                End Get
            End Property
        End Class
    End Class
End Class
