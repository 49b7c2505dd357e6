Module modData
    Public strVersion As String = "HydraLens v1.15" ' text string containing software name and version no.
    ''' <summary>
    ''' Begins with " / " so it reads as a separator when placed after strVersion.
    ''' </summary>
    Public VerDate As String = " / 20 February 2014" ' text string containing version date
    Public Filepath As String = "z:\Desktop"  ' text string containing the default directory
    Public ModelName As String = "default"  ' text string containing primary model data file
    Public Verbose As Boolean = False
    Public TestVersion As Boolean = False
    Public FullModelname As String  ' text string containing primary model data file
    Public Outputfile As String  ' text string containing primary output file
    Public Outputfile2 As String  ' text string containing secondary file
    Public Outfilenum As Integer
    Public Outfilenum2 As Integer
    Public strInputfilename As String
    Public Infilenum As Integer
    Public strModelgenerated As String = ""  ' records which families have been generated
    ''' <summary>
    ''' All six are Strings, so cosmology and redshift values are kept as text and must be converted
    ''' before any arithmetic.
    ''' </summary>
    Public h0, zlens, zsource, lambda, filename, omega As String
    ''' <summary>
    ''' With no As clause this is an Object holding the Boolean False. The same applies to
    ''' intGravlensNSecondary, intLenstoolPotential and intLenstoolLimit.
    ''' </summary>
    Public TransError = False
    Public BoolPyLens As Boolean = False
    Public BoolGRALE As Boolean = False
    Public BoolLensPerfect As Boolean = False
    Public BoolReadmodel As Boolean = True
    Public BoolEditing As Boolean = False
    Public MadePixelens As Boolean = False
    Public MadeGravlens As Boolean = False
    Public MadeLenstool As Boolean = False
    Public MadeGlafic As Boolean = False
    '  variable for software (like GRALE or LENSPERFECT) to perform standard user I/O

    Public strParams(12), strParamvalues(12) As String  ' vector containing parameters
    Public strParamstitle As String  ' vector containing parameters
    Public strModelType As String  ' vector containing input model name
    Public intModellines As Integer  ' counts number of lines of strModel
    ''' <summary>
    ''' The declared bound is the upper index, so this holds 301 lines at indices 0 to 300.
    ''' intModellines has to stay within that range.
    ''' </summary>
    Public strModel(300) As String  ' vector containing input model lines

    '  variables for model conversion
    Public strGlaficPrimparams(20), strGlaficPrimparamvalues(20) As String  ' vector containing primary parameters
    Public strGlaficSecparams(20), strGlaficSecparamvalues(20) As String  ' vector containing secondary parameters
    Public intGlaficSecvalues As Integer
    ''' <summary>
    ''' Each row is a model keyword followed by seven parameter labels. "blank" fills the positions
    ''' a model does not use, so every row keeps eight columns.
    ''' </summary>
    Public Glaficlensmodels(,) As String = {
        {"pert", "z", "x", "y", "Θ", "γ", "blank", "k"},
        {"clus3", "z", "x", "y", "δ", "Θ", "blank", "blank"},
        {"mpole", "z", "x", "y", "ε", "Θ", "m", "n"},
        {"point", "M-tot", "x", "y", "blank", "blank", "blank", "blank"},
        {"sie", "σ", "x", "y", "ε", "Θ", "r", "blank"},
        {"jaffe", "σ", "x", "y", "ε", "Θ", "r-trun", "r-core"},
        {"pow", "z", "x", "y", "e", "Θ", "r-trun", "γ"},
        {"powpot", "z", "x", "y", "e", "Θ", "r-Ein", "γ"},
        {"sers", "M-tot", "x", "y", "e", "Θ", "re", "n"},
        {"serspot", "M-tot", "x", "y", "ep", "Θ", "re", "n"},
        {"hern", "M-tot", "x", "y", "e", "Θ", "rb", "blank"},
        {"hernpot", "M-tot", "x", "y", "ep", "Θ", "rb", "blank"},
        {"nfw", "M", "x", "y", "e", "Θ", "c/rs", "blank"},
        {"nfwpot", "M", "x", "y", "ep", "Θ", "c/rs", "blank"},
        {"gnfw", "M", "x", "y", "e", "Θ", "c-2/rs", "α"},
        {"gnfwpot", "M", "x", "y", "ep", "Θ", "c-2/rs", "α"},
        {"tnfw", "M", "x", "y", "e", "Θ", "c/rs", "t"},
        {"tnfwpot", "M", "x", "y", "ep", "Θ", "c/rs", "t"},
        {"ein", "M", "x", "y", "e", "Θ", "cE/rs", "αE"},
        {"einpot", "M", "x", "y", "e", "Θ", "cE/rs", "αE"},
        {"gals", "σs", "x", "y", "blank", "blank", "r-trun", "η"}}
    ''' <summary>
    ''' Must equal the number of rows in Glaficlensmodels, which has 21. Adding a model means
    ''' updating both.
    ''' </summary>
    Public Nlensmodels As Integer = 21
    ''' <summary>
    ''' Five source models, each a keyword followed by five parameter labels, padded with "blank".
    ''' </summary>
    Public extsourcemodels(,) As String = {
        {"gauss", "Σ", "e", "Θ", "σ", "blank"},
        {"sersic", "Σ", "e", "Θ", "r", "n"},
        {"tophat", "Σ", "e", "Θ", "r", "blank"},
        {"moffat", "Σ", "e", "Θ", "α", "β"},
        {"srcs", "f-norm", "blank", "blank", "blank", "blank"}}

    Public intGlaficNlenses As Integer  ' records number of lenses
    Public intGlaficNExtsources As Integer  ' records number of external sources
    Public intGlaficNPoint As Integer  ' records number of point sources
    Public strGlaficLensparams(20, 8) As String  ' vector containing parameters for lenses
    ''' <summary>
    ''' Declared without a type, so the elements are Object rather than String. The same holds for
    ''' the other arrays in this module that have no As clause.
    ''' </summary>
    Public strGlaficLensopt(20, 7)  ' vector containing optimization variables for lenses
    Public strGlaficExtsourceparams(20, 9) As String  ' vector containing parameters for extsources
    Public strGlaficExtsourceopt(20, 9)  ' vector containing optimization variables for extsources
    Public strGlaficPointparams(20, 3)  ' vector containing parameters for point sources
    Public strGlaficPointopt(20, 3)  ' vector containing parameters for point sources
    Public intGlaficOptimizeflag As Integer = 0  ' indicates that optimize flag has been set in modelfile
    Public intGlaficNCommands As Integer  ' records number of command lines
    Public strGlaficCommands(200) As String  ' contains command lines
    Public strGlaficgals(50, 5) As String
    Public NGlaficgals As Integer
    Public strGlaficsrcfile(50, 7) As String
    Public NGlaficsrcs As Integer
    Public Glaficobsfile As Boolean = False
    Public strGlaficobsfile(20, 10, 8) As String
    Public intGlaficobsfile(20) As Integer
    Public Glaficobsfilename As String
    Public Glaficobsinputfile As String
    Public strGlaficpriors(50) As String
    Public intGlaficpriors As Integer = 0

    Public strGlaficobsinput(300) As String
    Public strInputfilepath As String  ' string containing path of first data file
    Public Gravlensdatafile As Boolean = False
    Public strGravlensdatafile As String  ' string containing path of first data file
    Public strGravlensdatacommand As String  ' string containing path of first data file
    Public strGravlensdatainput(300)  'vector containing text of the input file

    '  Variables for new Software
    Public strGravlensPrimparams(20), strGravlensPrimparamvalues(20) As String  ' vector containing primary parameters
    Public intGravlensNSecondary = 0  ' records number of secondary parameters
    ''' <summary>
    ''' A bound of 10 gives 11 slots, at indices 0 to 10.
    ''' </summary>
    Public strGravlensSecondaryparams(10) As String  ' vector containing 10 secondary parameters
    Public strGravlensSecondaryparamvalues(10) As String  ' vector containing corresponding values for secondary parameters
    ''' <summary>
    ''' Each row is a model keyword and four parameter labels, with "blank" in unused slots. There
    ''' is no count variable for this table; GetLength(0) gives 34.
    ''' </summary>
    Public Gravlenslensmodels(,) As String = {
        {"convrg", "k0", "blank", "blank", "blank"},
        {"none", "blank", "blank", "blank", "blank"},
        {"clus3", "blank", "σ", "Θ", "blank"},
        {"fourmode", "δ", "blank", "blank", "phi"},
        {"monopole", "k", "R1", "R2", "n"},
        {"mpole", "blank", "blank", "m", "n"},
        {"intshr", "b", "blank", "blank", "blank"},
        {"ptmass", "RE", "blank", "blank", "blank"},
        {"alphapot", "b", "s", "blank", "α"},
        {"alpha", "b'", "s'", "blank", "α"},
        {"alphaT", "b'", "s'", "blank", "α"},
        {"pjaffe", "b'", "s'", "a'", "blank"},
        {"king", "b'", "rs", "blank", "blank"},
        {"boxypot", "b", "blank", "Beta", "α"},
        {"devauc", "b", "Re", "blank", "blank"},
        {"devaucT", "b", "Re", "blank", "blank"},
        {"devaucA", "b", "Re", "blank", "blank"},
        {"jaffe", "Ks", "rs", "blank", "blank"},
        {"jaffeT", "Ks", "rs", "blank", "blank"},
        {"hern", "Ks", "rs", "blank", "blank"},
        {"hernT", "Ks", "rs", "blank", "blank"},
        {"nfw", "Ks", "rs", "blank", "blank"},
        {"nfwT", "Ks", "rs", "blank", "blank"},
        {"nfwpot", "Ks", "rs", "blank", "blank"},
        {"nfwcusp", "Ks", "rs", "blank", "γ"},
        {"nfwcuspT", "Ks", "rs", "blank", "γ"},
        {"cusp", "b", "rs", "n", "γ"},
        {"cuspT", "b", "rs", "n", "γ"},
        {"nuker", "Kb", "a", "Beta", "γ"},
        {"unidisk", "K0", "Rd", "blank", "blank"},
        {"expdisk", "K0", "Rd", "blank", "blank"},
        {"expdiskT", "K0", "Rd", "blank", "blank"},
        {"expdiskA", "K0", "Rd", "blank", "blank"},
        {"kuzdisk", "K0", "rs", "blank", "blank"}}
    ''' <summary>
    ''' Bounds of 20, 10 and 11 give 21 × 11 × 12 string slots. strGravlensLensopt has the same
    ''' shape.
    ''' </summary>
    Public strGravlensLensparams(20, 10, 11) As String  ' vector containing parameters for lenses
    Public strGravlensLensopt(20, 10, 11) As String  ' vector containing parameters for lenses
    Public intNGravlensmodels As Integer = 0  ' counts number of mass models
    Public intNGravlensgalaxies As Integer
    Public Models As Integer
    Public Galaxy As Integer
    Public intGravlensNCommands As Integer  ' records number of command lines
    Public strGravlensCommand(20) As String  ' contains command lines
    Public strGravlensCommandParams(20) As String
    Public GravlensCommands(,) As String = {
        {"varyone", "igal", "iparm", "lo", "hi", "steps", "outbase", "blank", "blank", "blank", "blank", "blank"},
        {"varytwo", "igal", "iparm", "lo", "hi", "steps", "jgal", "jparm", "lo", "hi", "steps", "outbase"},
        {"varyh", "lo", "hi", "steps", "outbase", "blank", "blank", "blank", "blank", "blank", "blank", "blank"},
        {"plotdef1", "file", "x lo", "hi", "steps", "y lo", "hi", "steps", "blank", "blank", "blank", "blank"},
        {"plotdef2", "file", "theta lo", "hi", "steps", "r lo", "hi", "steps", "blank", "blank", "blank", "blank"},
        {"plottdel", "file", "src u", "src v", "x lo", "hi", "steps", "y lo", "hi", "steps", "blank", "blank"},
        {"findimg2", "u lo", "hi", "steps", "v lo", "hi", "outname", "blank", "blank", "blank", "blank", "blank"},
        {"ellsrc", "file", "u0", "v0", "e", "PA", "a lo", "hi", "steps", "theta steps", "blank", "blank"},
        {"ellimg", "file", "x0", "y0", "e", "PA", "a lo", "hi", "steps", "theta steps", "blank", "blank"},
        {"SBmap1", "inname", "intype", "u lo", "hi", "v lo", "hi", "outname", "outtype", "x lo", "hi", "steps"},
        {"SBMap2", "x lo", "hi", "steps", "y lo", "hi", "steps", "outname", "outtype", "Nsrc", "inname", "blank"},
        {"mock1", "outname", "N srcs", "min images", "bias mode", "v", "Rmax", "blank", "blank", "blank", "blank", "blank"},
        {"lightcrv", "file", "u1", "v1", "u2", "v2", "# steps", "blank", "blank", "blank", "blank", "blank"}}
    ''' <summary>
    ''' Must equal the 13 rows of GravlensCommands. Each row is a command name followed by eleven
    ''' argument labels, padded with "blank".
    ''' </summary>
    Public GravlensNCommands As Integer = 13
    Public Gravlensdatafiletype As String = ""
    Public GravLensDatafilenum As Integer
    Public GravlensNGalaxies As Integer
    Public strGravlensGals(10, 10) As String	' vector containing parameters for galaxies
    Public GravlensNSources As Integer
    Public GravlensImages(10) As Integer
    Public strGravlensSources(10, 10, 7) As String ' vector containing parameters for the sources
    Public strGravlensdata2Gals(10, 11) As String	' vector containing parameters for galaxies
    ''' <summary>
    ''' A last bound of 9 gives ten slots, at indices 0 to 9.
    ''' </summary>
    Public strGravlensdata2sources(10, 10, 9)	' the last dimensions refers to the information available (x,y,z,flux,residual, residual2, predresid, mult, position angle)

    '  Variables for Lenstool
    Public strLenstoolParams(20, 20, 6) As String
    ''' <summary>
    ''' Matches the 14 keywords in strLenstoolPrimary that follow the "dummy" at index 0, so valid
    ''' indices run from 1 to 14.
    ''' </summary>
    Public intLenstoolNPrimary As Integer = 14
    ''' <summary>
    ''' In each of these lists, index 0 holds "dummy" so the first keyword sits at index 1. Every
    ''' list after this one ends with a "*" entry following its last keyword.
    ''' </summary>
    Public strLenstoolPrimary() As String = {"dummy", "runmode", "grille", "potentiel 01", "limit 01", "potfile", "cline", "grande", "observ", "cosmologie", "cosmolimit", "champ", "cleanlens", "image", "source"}
    Public strLenstoolRunmode() As String = {"dummy", "reference", "image", "arclet", "source", "time", "ampli", "poten", "mass", "shear", "shearfield", "study", "grille", "verbose", "*"}
    Public strLenstoolGrille() As String = {"dummy", "nombre", "polaire", "nlentille", "nlens_opt", "*"}
    Public strLenstoolPotential() As String = {"dummy", "profil", "x_centre", "y_centre", "masse", "pmass", "ellipticite", "ellip_pot", "angle_pos", "core_radius", "cut_radius", "v_disp", "exponent", "alpha", "beta", "z_lens", "*"}
    Public strLenstoolLimit() As String = {"dummy", "profil", "x_centre", "y_centre", "masse", "pmass", "ellipticite", "ellip_pot", "angle_pos", "core_radius", "cut_radius", "v_disp", "exponent", "alpha", "beta", "z_lens", "b0", "*"}
    Public strLenstoolPotfile() As String = {"dummy", "filein", "type", "mag0", "zlens", "sigma", "core", "corekpc", "cut", "cutkpc", "slope", "vdslope", "*"}
    Public strLenstoolCline() As String = {"dummy", "nplan", "zonemult", "dmax", "pas", "*"}
    Public strLenstoolGrande() As String = {"dummy", "large_dist", "profil1", "contour", "iso", "name", "vitesse", "*"}
    Public strLenstoolObserv() As String = {"dummy", "bruit", "sky", "idum", "dispersion", "prec", "seeing", "binning", "*"}
    Public strLenstoolCosmologie() As String = {"dummy", "H0", "omega", "lambda", "*"}
    Public strLenstoolCosmolimit() As String = {"dummy", "omega", "omegaX", "wX", "*"}
    Public strLenstoolChamp() As String = {"dummy", "xmin", "xmax", "ymin", "ymax", "dmax", "*"}
    Public strLenstoolCleanlens() As String = {"dummy", "cleanset", "c_image", "imframe", "psfframe", "sframe", "ncont", "contour", "echant", "s_echant", "s_n", "pixel", "column", "header", "pixelx", "pixely", "xmin", "ymin", "*"}
    Public strLenstoolImage() As String = {"dummy", "multfile", "mult_wcs", "forme", "z_m_limit", "arcletstat", "z_arclet", "critic", "*"}
    Public strLenstoolSource() As String = {"dummy", "grid", "random", "n_source", "elip_max", "dist_z", "z_source", "taille", "*"}
    Public intLenstoolPotential = 0
    Public intLenstoolLimit = 0
    Public strLenstoolMultPotentials(5, 20, 6) As String
    Public strLenstoolMultLimits(5, 20, 6) As String
    Public intLenstoolNSources As Integer
    Public intLenstoolNImages(50) As Integer
    Public strlenstoolImageparams(50, 50, 8) As String

    ''' <summary>
    ''' Index 0 is a space, so index n gives the nth letter; for example, 3 gives "C". Only 1 to 12
    ''' map to letters, and a larger index throws IndexOutOfRangeException.
    ''' </summary>
    Public strAlphabet() As String = {" ", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L"}
    Public strLenstoolcatfile As String
    Public strLenstooldatainput(100)  ' vector containing text of data file

    '  Variables for Pixelens
    Public strPixelensPrimparams(3), strPixelensPrimparamvalues(3) As String  ' vector containing primary parameters
    ''' <summary>
    ''' Each of these arrays has 13 slots, at indices 0 to 12. strPixelenssec names 11 parameters,
    ''' at indices 0 to 10.
    ''' </summary>
    Public strPixelensSecparams(12), strPixelensSecparamvalues(12) As String  ' vector containing 13 secondary parameters
    Public intPixelensSecvalues As Integer
    ''' <summary>
    ''' Three names at indices 0 to 2, against four slots in strPixelensPrimparams.
    ''' </summary>
    Public strPixelensprimary() As String = {"object", "pixrad", "zlens"}
    Public strPixelenssec() As String = {"zsource", "g", "minsteep", "shear", "symm", "maprad", "models", "maxsteep", "kann", "omega-m", "omega-l"}
    Public strPixelensModeltype As String
    Public strPixelensX1, strPixelensY1 As String
    Public strPixelensX2, strPixelensY2, strPixelensDt2 As String
    Public strPixelensX3, strPixelensY3, strPixelensDt3 As String
    Public strPixelensX4, strPixelensY4, strPixelensDt4 As String
    Public intNSource As Integer
    Public strSource(20, 20, 3) As String

End Module
